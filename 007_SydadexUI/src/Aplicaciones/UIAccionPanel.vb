' Wraps an AccionPanel element for the UI. It exposes two ordered actions, properties and delete,
' and attaches their icons once construction finishes. It supplies FrmAccionPanel as the form that
' AbrePropiedades shows.
Imports System.Windows.Forms
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Repositorio

Namespace Aplicaciones
<AttMetaClase(TiposBase.AccionPanel)> Class UIAccionPanel
    Inherits UIBase

    Public Function AccionPanel() As BI.Aplicaciones.AccionPanel
        Return Base
    End Function

    Public Sub New(ByVal miBase As BI.Aplicaciones.AccionPanel)
        MyBase.New(miBase)
    End Sub

    Public Overrides Sub PostConstructor()
        Me.AutoAcciones.EstablecerIcono(AddressOf AbrirPropiedades, Repo.IcoPropiedades16)
        Me.AutoAcciones.EstablecerIcono(AddressOf EliminarAccion, Repo.IcoEliminar16)
    End Sub

    Public Overrides Function FormPropiedades() As UserControl
        Return New FrmAccionPanel(Me.AccionPanel)
    End Function

    <Accion("Propiedades", 1)> Public Sub AbrirPropiedades()
        AbrePropiedades()
    End Sub

    <Accion("Eliminar acción", 2)> Public Sub EliminarAccion()
        ' Deletes at once with no confirmation, unlike the application's delete action.
        Base.EliminaElemento()
    End Sub

End Class
End Namespace
