' Tree UI wrappers for planning repository objects. UIPlanificacion shows one planning item, with
' properties and delete actions, and gives those actions icons. UIPlanificaciones is the
' collection node: it creates new plannings and opens the administration form.
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

Namespace Repositorio
<AttMetaClase(TiposBase.Planificacion)> _
Class UIPlanificacion
    Inherits UIBase

    Public Function Planificacion() As Sydadex.BI.Repositorio.Planificacion
        ' Base is returned as the planning this wrapper was built with.
        Return Base
    End Function

    Public Sub New(ByVal miBase As Sydadex.BI.Repositorio.Planificacion)
        MyBase.New(miBase)
    End Sub

    Public Overrides Sub PostConstructor()
        ' Icons are tied to the action methods by delegate, so they apply to the same methods
        ' marked with AccionAttribute.
        AutoAcciones.EstablecerIcono(AddressOf Me.AbrirPropiedades, BI.Repositorio.Repo.IcoPropiedades16)
        AutoAcciones.EstablecerIcono(AddressOf Me.EliminaElemento, BI.Repositorio.Repo.IcoEliminar16)

    End Sub

    Public Overrides Function FormPropiedades() As System.Windows.Forms.UserControl
        Return New FrmPlanificacion(Planificacion)
    End Function

    <AccionAttribute("Propiedades", 1)> _
    Public Overloads Sub AbrirPropiedades()
        AbrePropiedades()
    End Sub


    <AccionAttribute("Eliminar", 5)> _
    Public Overloads Sub EliminaElemento()
        Base.EliminaElemento()
    End Sub


End Class

<AttMetaClase(TiposBase.Planificaciones)> _
Class UIPlanificaciones
    Inherits UIBase

    Public Function Planificaciones() As BI.Repositorio.Planificaciones
        Return Base
    End Function

    Public Sub New(ByVal miBase As Sydadex.BI.Repositorio.Planificaciones)
        MyBase.New(miBase)
    End Sub

    <AccionAttribute("Nueva planificación", 1)> _
    Public Overloads Sub Nuevo()
        Dim s As BI.Repositorio.Planificacion = Me.Planificaciones.NuevaPlanificacion
        ' The planning is added before its dialog opens. If AbrirPropiedades returns False, the
        ' new item is deleted again, so a cancelled creation leaves nothing behind.
        If Not s.UI.AbrirPropiedades() Then
            s.EliminaElemento()
        End If

    End Sub

    Public Sub AdministrarPlanificaciones()
        ' The Using block disposes the admin form once FrmBasico.Abrir returns.
        Using f As New FrmAdminPlanificaciones(Planificaciones)
            Comun.FrmBasico.Abrir(f, Planificaciones.Repo)
        End Using
    End Sub
End Class

End Namespace
