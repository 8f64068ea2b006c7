' Pages of the global options panel, from language through cubes.
Namespace Paneles
Public Enum PanelGlobalOptionsViews
    Language
    RegisteredServers
    Connections
    Updates
    Environment
    Cubes
End Enum
End Namespace
