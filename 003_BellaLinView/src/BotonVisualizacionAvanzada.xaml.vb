Imports BellaLin.Models

''' <summary>
''' Checked for the advanced panel types (maps, tree map, gauges, date range, scheduler), and
''' returns to the last one chosen.
''' </summary>
Public Class BotonVisualizacionAvanzada
    Protected Overrides ReadOnly Property SuperTypes As IEnumerable(Of PanelSuperType)
        Get
            Return {PanelSuperType.VisualizacionAvanzada}
        End Get
    End Property

End Class
