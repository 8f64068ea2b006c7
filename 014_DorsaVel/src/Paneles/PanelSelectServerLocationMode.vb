' Whether the server location panel is choosing a place to save to or to open from.
Namespace Paneles
Public Enum PanelSelectServerLocationMode
    Save
    Open
End Enum
End Namespace
