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

End Class
