''' <summary>
''' Exposes a single EventHandler event, SolicitudActualizarEvent, for implementers to raise.
''' </summary>
Public Interface IActualizador
    Event SolicitudActualizarEvent As EventHandler
End Interface
