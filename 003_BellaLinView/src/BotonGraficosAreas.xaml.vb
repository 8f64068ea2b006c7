' Declares the single panel super type, GráficoÁreas, that this ribbon split button checks for and
' lists.
Imports BellaLin.Models

Public Class BotonGraficosAreas
    Protected Overrides ReadOnly Property SuperTypes As IEnumerable(Of PanelSuperType)
        Get
            Return {PanelSuperType.GráficoÁreas}
        End Get
    End Property
End Class
