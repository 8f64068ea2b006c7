Imports System.IO
Imports ValmeZo
Imports Xunit

Public Class ConfigurationTests

    ''' <summary>Runs the test on this machine's settings files and puts back what they held.</summary>
    Private Shared Sub KeepingTheSettings(test As Action)
        ' The two settings files the tests write to.
        Dim settings = {Files.Machine, Files.CommonConfiguration}
        ' For each file, its bytes or Nothing if it did not exist, in the same order as settings,
        ' so the Finally block can pair them by index.
        Dim kept = settings.Select(Function(f) If(File.Exists(f.FullName), File.ReadAllBytes(f.FullName), Nothing)).ToList
        Try
            test()
        Finally
            For i = 0 To settings.Length - 1
                ' A file that did not exist before is deleted again rather than left empty.
                If kept(i) Is Nothing Then File.Delete(settings(i).FullName) Else File.WriteAllBytes(settings(i).FullName, kept(i))
            Next
            ' Reloading makes the in-memory configuration match the restored files, so later tests
            ' do not see this test's values.
            Config.Reload()
        End Try
    End Sub

    <Fact>
    Public Sub Settings_AreSavedAndTheMachinesAreReadBack()
        KeepingTheSettings(
            Sub()
                Dim machine As New MachineConfiguration With {.ConfigurationDirectory = New DirectoryInfo(Path.GetTempPath)}
                ' Saving the machine's settings reloads them.
                machine.Save()
                ' No explicit Reload is called; the test relies on Save having reloaded
                ' Config.Machine.
                Assert.Equal(machine.ConfigurationDirectory.FullName, Config.Machine.ConfigurationDirectory.FullName)

                Config.Common.AutoUpdate = False
                Config.Common.Save()
                Assert.True(Files.CommonConfiguration.Exists)
            End Sub)
    End Sub

    <Fact>
    Public Sub CommonSettings_ReadBackTheirFolderServers()
        ' The folder is made outside KeepingTheSettings, so it is deleted only after the settings
        ' have been restored.
        Dim root = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "valmezo-" & Guid.NewGuid.ToString("N")))
        Try
            KeepingTheSettings(
                Sub()
                    ' An empty file is enough for it to be listed as a report.
                    File.WriteAllText(Path.Combine(root.FullName, "Top.rep"), String.Empty)
                    Config.Common.Servers = {New RegisteredServer With {.Name = "Local", .DirectoryLocation = root.ToLocation}}
                    Config.Common.Save()
                    ' Reloading makes the server below one read back from the saved file, not the
                    ' object just assigned.
                    Config.Reload()

                    ' Refreshing works on a copy of the server read back, then saves the settings again.
                    Dim server = Assert.Single(Config.Common.Servers)
                    server.RefreshServerItemsAndSaveAsync(RegisteredServerItemKind.Report).Wait()
                    ' The folder location is expected to come back as the folder's full local
                    ' path.
                    Assert.Equal(root.FullName, server.DirectoryLocation.Localizator)
                    ' The report's FullPath is relative to the server's folder, so a file at its
                    ' root is just "Top.rep".
                    Assert.Equal("Top.rep", Assert.Single(server.Reports.AllReports).FullPath)
                End Sub)
        Finally
            root.Delete(True)
        End Try
    End Sub

End Class
