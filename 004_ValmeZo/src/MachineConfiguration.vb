' Machine-level settings: whether to use a machine configuration, and its directory.
Imports Sydadex.Sql

Public Class MachineConfiguration
    Implements IMachineConfiguration

    Public Property UseMachineConfiguration As Boolean Implements IMachineConfiguration.UseMachineConfiguration
    Public Property ConfigurationDirectory As IO.DirectoryInfo Implements IMachineConfiguration.ConfigurationDirectory

    ''' <summary>
    ''' Writes through Files.Machine as IMachineConfiguration, then reloads Config, which runs after
    ''' the write.
    ''' </summary>
    Public Sub Save() Implements IMachineConfiguration.Save
        Files.Machine.SaveObject(Of IMachineConfiguration)(Me)
        Config.Reload()
    End Sub

End Class
