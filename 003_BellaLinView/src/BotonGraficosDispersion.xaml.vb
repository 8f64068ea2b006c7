' Declares the single panel super type, GráficoDispersión, that this ribbon split button checks
' for and lists in its menu.
Imports BellaLin.Models

Public Class BotonGraficosDispersion
    Protected Overrides ReadOnly Property SuperTypes As IEnumerable(Of PanelSuperType)
        Get
            Return {PanelSuperType.GráficoDispersión}
        End Get
    End Property
End Class
