' Declares the single panel super type, Tabla, that this ribbon split button checks for and lists
' in its menu.
Imports BellaLin.Models

Public Class BotonTablas
    Protected Overrides ReadOnly Property SuperTypes As IEnumerable(Of PanelSuperType)
        Get
            Return {PanelSuperType.Tabla}
        End Get
    End Property

End Class
