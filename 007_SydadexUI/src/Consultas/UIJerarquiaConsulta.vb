' Presentation class for a single query hierarchy. It exposes only one action, Eliminar, which
' hands deletion to the underlying object, and PostConstructor gives that action the delete icon.
' FormPropiedades is not overridden here, so this class supplies no editor of its own.
Imports Sydadex.BI
Imports Sydadex.BI.Core
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.DatosPersistentes
Imports Sydadex.UI.Comun


Namespace Consultas
<AttMetaClase(TiposBase.JerarquiaConsulta)>
Friend Class UIJerarquiaConsulta
    Inherits UIBase 'Clase base de la que deben heredar las clase de presentación en el cliente

    Public Function JerarquiaConsulta() As JerarquiaConsulta
        Return CType(Base, JerarquiaConsulta)
    End Function

    Public Sub New(ByVal miBase As JerarquiaConsulta)

        MyBase.New(miBase)

    End Sub


#Region "Acciones"

    ' ==================== Operaciones mágicas ===============================

    Public Overrides Sub PostConstructor()

        '========================================================================
        ' ==================== Iconos de acciones mágicas ====================
        '========================================================================

        AutoAcciones.EstablecerIcono(AddressOf EliminaElemento, BI.Repositorio.Repo.IcoEliminar16)

    End Sub

    <Accion("Eliminar", 1)> Public Sub EliminaElemento()

        ' Deletion is delegated entirely to Base.EliminaElemento; this class keeps no state to
        ' clean up.
        Base.EliminaElemento()

    End Sub

#End Region


End Class
End Namespace
