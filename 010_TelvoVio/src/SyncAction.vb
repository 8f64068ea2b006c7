Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql

''' <summary>
''' Sincroniza 1 a 1 una carpeta con un destino
''' - Los ficheros del origen que coincidan en el destino se copian
''' - Los ficheros del origen que no coincidan en el destino se copian si son 
'''   más nuevos
''' - Los ficheros del destino que no existan en el origen se borran
''' 
''' 
''' Esto permite sincronizar una carpeta con un Azure Drive u otra carpeta, para
''' ver esta clase sólo hay que implementar el Source, para lo cual basta con 
''' reutilizar la clase RestoreSource 
''' </summary>
Public MustInherit Class SyncAction
    Inherits EngineAction

    Public Property SourceDirectory As DirectoryInfo
    ''' <summary>
    ''' Kept after Invoke so the applied alterations can be inspected.
    ''' </summary>
    Friend Alterations As IEnumerable(Of SnapshotAlteration)

    ''' <summary>
    ''' Paths are relative to the target root, and DirectorySnapshot.txt at that root is
    ''' reserved for the snapshot.
    ''' </summary>
    Friend MustOverride Function Exists(path As String, engine As EngineContext) As Boolean
    Friend MustOverride Function ReadOnTarget(path As String, engine As EngineContext) As String
    Friend MustOverride Sub DeleteOnTarget(path As String, engine As EngineContext)
    Friend MustOverride Sub UploadOnTarget(fileInfo As FileInfo, path As String, engine As EngineContext)

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)

        If SourceDirectory Is Nothing Then Throw New SydadexException(Language.Literals.SourceDirectoryMustBeSpecified)

        '' Leer la foto del directorio de destino
        Dim targetSnap As SnapshotDirectoryInfo = GetTargetSnapshot(engine)

        ' With no snapshot on the target, an empty one makes every source file come out as
        ' created.
        If targetSnap Is Nothing Then
            ' Is firts execution
            targetSnap = New SnapshotDirectoryInfo
        Else
            ' A target is tied to the source recorded in its snapshot; pointing another source
            ' at it is refused.
            If Not targetSnap.Directory.EsIgualA(SourceDirectory) Then
                ' Nope, it is a directory related with other path.. Throwing excp.
                Throw New SydadexException(
                    Language.Literals.ExistingSnapshotInDestinationFolderNotMatchLocationInSourceFolder _
                    .AddLine($"Source: {Me.SourceDirectory?.ToString}") _
                    .AddLine($"Target: {targetSnap?.Directory?.ToString}"))
            End If

        End If

        logger.WriteLine(String.Format(Language.Literals.ReadingDirectoryColonParameter, Me.SourceDirectory.FullName))
        Dim sourceSnap As New SnapshotDirectoryInfo(Me.SourceDirectory)

        '' Detección de las alteraciones
        logger.WriteLine(Language.Literals.LookingForDifferences)
        Alterations = targetSnap.GetAlterations(sourceSnap)

        For Each alt In Alterations

            Dim fullname = alt.Path

            ' Es posible que existan ficheros borrados en el destino, momento en el que no hay que intentar borrarlos
            ' Tb es posible que el fichero haya sido actualizado en el destino, en cuyo caso el snapshot no se puede 
            ' fiar que estuviera ya borrado o modificado, el snapshot depende de los borrados y modificaciones que
            ' haga este proceso de sincronización que ahora corre.
            If alt.Status = AlterationStatus.Deleted Or alt.Status = AlterationStatus.Modified Then
                If Exists(fullname, engine) Then
                    DeleteOnTarget(fullname, engine)
                Else
                    logger.WriteLine(String.Format(Language.Literals.NotNeededToDeleteFileBecauseNotExistsColonParameter, fullname))
                End If
            End If

            '' No hay que hacer nada con los borrados, estos amplían el snapshot, pero con los modificados y los creados,
            If alt.Status <> AlterationStatus.Deleted Then

                ' A created file that already exists on the target stops the run here; the
                ' snapshot is not rewritten, so the next run sees the same differences.
                If Exists(fullname, engine) Then
                    Throw New NotImplementedException
                End If

                UploadOnTarget(alt.FileInfo, alt.Path, engine)

            End If

        Next

        ' generar snapshot de destino
        Dim tempSnap = TempDirectory.GetTempFile(FileExtensions.txt)
        ' The snapshot is written only after every alteration succeeded; a failure earlier
        ' leaves the previous snapshot in place.
        Try
            tempSnap.WriteText(sourceSnap.SydadexSerialize)

            ' Subir la foto al directorio de destino
            If Exists("DirectorySnapshot.txt", engine) Then
                DeleteOnTarget("DirectorySnapshot.txt", engine)
            End If
            UploadOnTarget(tempSnap, "DirectorySnapshot.txt", engine)
        Finally
            tempSnap.Delete()
        End Try

    End Sub

    Friend Function GetTargetSnapshot(ByVal engine As EngineContext) As SnapshotDirectoryInfo
        Dim snapName As String = "DirectorySnapshot.txt"
        If Exists(snapName, engine) Then
            Return ReadOnTarget(snapName, engine).SydadexDeserialize(Of SnapshotDirectoryInfo)

        Else
            Return Nothing
        End If
    End Function

End Class
