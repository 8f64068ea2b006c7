Namespace Reports
''' <summary>
''' Two choices: Local (0, the default value) and Server (1).
''' </summary>
Public Enum VistasSeleccionCatalogo
    Local
    Server
End Enum
End Namespace
