' Panel contracts: a settable AbrirRecienteCommand, plus a generic variant exposing a
' RecentFileCollection typed to a RecentFile subtype.
Imports ValmeZo

Namespace Controls
Public Interface IOpenPanel(Of T As RecentFile)
    Inherits IPanelAbrir

    ReadOnly Property RecentFileCollection As RecentFileCollection(Of T)
End Interface

Public Interface IPanelAbrir
    Property AbrirRecienteCommand As Comando
End Interface
End Namespace
