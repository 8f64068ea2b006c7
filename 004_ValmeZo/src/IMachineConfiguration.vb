''' <summary>
''' Machine-wide configuration switch and directory, persisted by Save.
''' </summary>
Public Interface IMachineConfiguration

    Property UseMachineConfiguration As Boolean

    Property ConfigurationDirectory As IO.DirectoryInfo

    Sub Save()
End Interface
