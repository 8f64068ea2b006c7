''' <summary>
''' Diagram node contract with a single CargarHijos operation.
''' </summary>
Public Interface IMindFusionDiagramNode

    Sub CargarHijos()

End Interface
