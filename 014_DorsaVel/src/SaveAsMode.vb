''' <summary>
''' Save destination: local or a registered server.
''' </summary>
Public Enum SaveAsMode
    Local
    RegisteredServer
End Enum
