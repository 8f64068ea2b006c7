' Presentation class for one sort entry of a query. PostConstructor puts the properties and delete
' icons on its two actions. FormPropiedades answers with a FrmOrdenacionConsulta bound to the
' entry. The actions hand off to the inherited AbrePropiedades and to Base.EliminaElemento.
Imports Sydadex.BI
Imports Sydadex.BI.Core
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.DatosPersistentes
Imports Sydadex.UI.Comun

Namespace Consultas
<AttMetaClase(TiposBase.OrdenacionConsulta)>
Friend Class UIOrdenacionConsulta
    Inherits UIBase 'Clase base de la que deben heredar las clase de presentación en el cliente

    ''' <summary>
    ''' The cast relies on Base being the OrdenacionConsulta handed to the constructor.
    ''' </summary>
    Public Function OrdenacionConsulta() As OrdenacionConsulta
        Return CType(Base, OrdenacionConsulta)
    End Function

    Public Sub New(ByVal miBase As OrdenacionConsulta)

        MyBase.New(miBase)

    End Sub

#Region "Acciones"


    ' ==================== Operaciones mágicas ===============================

    Public Overrides Sub PostConstructor()

        AutoAcciones.EstablecerIcono(AddressOf AbrirPropiedades, BI.Repositorio.Repo.IcoPropiedades16)
        AutoAcciones.EstablecerIcono(AddressOf EliminaElemento, BI.Repositorio.Repo.IcoEliminar16)

    End Sub


    Public Overrides Function FormPropiedades() As UserControl

        Return New FrmOrdenacionConsulta(OrdenacionConsulta)

    End Function

    <Accion("Propiedades", 1), ExcelVisible()> Public Sub AbrirPropiedades()

        AbrePropiedades()

    End Sub

    <Accion("Eliminar", 2), ExcelVisible()> Public Sub EliminaElemento()

        Base.EliminaElemento()

    End Sub

#End Region

End Class
End Namespace
