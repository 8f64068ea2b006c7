Namespace Reports
Public Interface IPanelContentView
    ''' <summary>
    ''' Indica si se debe actualizar los datos del panel cuando se active de nuevo en Tiempo de Ejecución.
    ''' </summary>
    Readonly Property UpdateOnActivateView As Boolean
    ''' <summary>
    ''' Refreshes the panel data; this is the update that UpdateOnActivateView refers to.
    ''' </summary>
    Sub Actualizar()
End Interface
End Namespace
