' Views of the session info panel, of which Logs is the only one.
Namespace Paneles
Public Enum PanelSessionInfoViews
    Logs
End Enum
End Namespace
