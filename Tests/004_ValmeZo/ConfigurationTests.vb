Imports System.IO
Imports ValmeZo
Imports Xunit

Public Class ConfigurationTests

    <Fact>
    Public Sub Settings_AreSavedAndTheMachinesAreReadBack()
        Dim machine As New MachineConfiguration With {.ConfigurationDirectory = New DirectoryInfo(Path.GetTempPath)}
        Try
            ' Saving the machine's settings reloads them.
            machine.Save()
            Assert.Equal(machine.ConfigurationDirectory.FullName, Config.Machine.ConfigurationDirectory.FullName)

            Config.Common.AutoUpdate = False
            Config.Common.Save()
            Assert.True(Files.CommonConfiguration.Exists)
        Finally
            File.WriteAllText(Files.Machine.FullName, String.Empty)
            Files.CommonConfiguration.Delete()
            Config.Reload()
        End Try
    End Sub

    <Fact>
    Public Sub CommonSettings_ReadBackTheirFolderServers()
        Dim root = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "valmezo-" & Guid.NewGuid.ToString("N")))
        Try
            File.WriteAllText(Path.Combine(root.FullName, "Top.rep"), String.Empty)
            Config.Common.Servers = {New RegisteredServer With {.Name = "Local", .DirectoryLocation = root.ToLocation}}
            Config.Common.Save()
            Config.Reload()

            ' Refreshing works on a copy of the server read back, then saves the settings again.
            Dim server = Assert.Single(Config.Common.Servers)
            server.RefreshServerItemsAndSaveAsync(RegisteredServerItemKind.Report).Wait()
            Assert.Equal(root.FullName, server.DirectoryLocation.Localizator)
            Assert.Equal("Top.rep", Assert.Single(server.Reports.AllReports).FullPath)
        Finally
            Files.CommonConfiguration.Delete()
            Config.Reload()
            root.Delete(True)
        End Try
    End Sub

End Class
