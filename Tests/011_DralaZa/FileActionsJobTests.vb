Imports System.IO
Imports ValmeZo
Imports Xunit

Public Class FileActionsJobTests

    <Fact>
    Public Sub Job_ZipsUnzipsAndMirrorsADirectory()
        ' One job runs three actions in order. It zips a.txt, unzips that zip into another folder,
        ' then mirrors the source folder; the unzip reads the zip written by the step before it.
        Dim root = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "dralaza-" & Guid.NewGuid.ToString("N")))
        Try
            Dim source = root.CreateSubdirectory("source")
            Dim text = New FileInfo(Path.Combine(source.FullName, "a.txt"))
            File.WriteAllText(text.FullName, "alpha")
            ' The zip, unzipped and mirror folders do not exist yet, so the actions must create
            ' them for the reads below to succeed.
            Dim zip = New FileInfo(Path.Combine(root.FullName, "zip", "a.zip"))
            Dim unzipped = New FileInfo(Path.Combine(root.FullName, "unzipped", "a.txt"))
            Dim mirror = New DirectoryInfo(Path.Combine(root.FullName, "mirror"))
            Dim engine As New EngineContext

            engine.Execute(New JobAction With {.Name = "files", .Actions = {
                New TelvoVio.ZipToAction With {.Source = text, .Target = zip},
                New TelvoVio.UnzipToAction With {.Source = zip, .Target = unzipped},
                New DralaZa.SyncDirectoryAction With {.SourceDirectory = source, .TargetDirectory = mirror}}})

            Assert.Equal("alpha", File.ReadAllText(unzipped.FullName))
            Assert.Equal("alpha", File.ReadAllText(Path.Combine(mirror.FullName, "a.txt")))

            ' A second run takes only what changed since the snapshot kept on the target, subfolders too.
            File.WriteAllText(Path.Combine(source.CreateSubdirectory("sub").FullName, "b.txt"), "beta")
            ' Deleting a.txt and adding sub/b.txt means the second sync must remove a file from
            ' the mirror and create a subfolder there.
            text.Delete()
            Dim sync As New DralaZa.SyncDirectoryAction With {.SourceDirectory = source, .TargetDirectory = mirror}
            engine.Execute(sync)

            Assert.False(File.Exists(Path.Combine(mirror.FullName, "a.txt")))
            Assert.Equal("beta", File.ReadAllText(Path.Combine(mirror.FullName, "sub", "b.txt")))
        Finally
            root.Delete(True)
        End Try
    End Sub

    <Fact>
    Public Sub Sync_RefusesATargetInsideTheSource()
        Dim root = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "dralaza-" & Guid.NewGuid.ToString("N")))
        Try
            ' The target lies inside the source, so the sync would copy into itself. The action
            ' must throw without writing, and the mirror folder must stay empty.
            Dim sync As New DralaZa.SyncDirectoryAction With {.SourceDirectory = root, .TargetDirectory = root.CreateSubdirectory("mirror")}
            Assert.ThrowsAny(Of Exception)(Sub() Call New EngineContext().Execute(sync))
            ' The mirror folder is looked up again from disk before its files are counted.
            Assert.Empty(root.GetDirectories("mirror")(0).GetFiles())
        Finally
            root.Delete(True)
        End Try
    End Sub

End Class
