' Declares the single panel super type, GráficoBarras, that this ribbon split button checks for
' and lists in its menu.
Imports System.Windows
Imports BellaLin.Models

Public Class BotonGraficosBarras
    Protected Overrides ReadOnly Property SuperTypes As IEnumerable(Of PanelSuperType)
        Get
            Return {PanelSuperType.GráficoBarras}
        End Get
    End Property

End Class
