' Declares the single panel super type, GráficoLineas, that this ribbon split button checks for
' and lists.
Imports BellaLin.Models

Public Class BotonGraficosLineas
    Protected Overrides ReadOnly Property SuperTypes As IEnumerable(Of PanelSuperType)
        Get
            Return {PanelSuperType.GráficoLineas}
        End Get
    End Property
End Class
