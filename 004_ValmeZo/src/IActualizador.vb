Public Interface IActualizador
    Event SolicitudActualizarEvent As EventHandler
    Sub BeginUpdate()
    Sub EndUpdate()
    Sub NotifySomePropertiesMightHaveChanges(sender As Object, e As EventArgs)
End Interface
