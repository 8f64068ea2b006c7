' Declares the single panel super type, GráficoCircular, that this ribbon split button checks for
' and lists.
Imports BellaLin.Models

Public Class BotonGraficosCircular
    Protected Overrides ReadOnly Property SuperTypes As IEnumerable(Of PanelSuperType)
        Get
            Return {PanelSuperType.GráficoCircular}
        End Get
    End Property
End Class
