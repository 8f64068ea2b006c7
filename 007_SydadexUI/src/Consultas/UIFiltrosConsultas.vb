' Presentation class for the collection of query filters. Its properties form is FrmFiltros over
' the collection. Its three actions add one filter or a new AND or OR grouping. A single filter is
' created on the collection and its properties dialog is opened. If that dialog returns false, the
' filter is removed, so an abandoned creation leaves nothing behind.
Imports Sydadex.BI
Imports Sydadex.BI.Core
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.DatosPersistentes
Imports Sydadex.UI.Comun

Namespace Consultas
<AttMetaClase(TiposBase.FiltrosConsultas)>
Friend Class UIFiltrosConsultas
    Inherits UIBase 'Clase base de la que deben heredar las clase de presentación en el cliente

    Public Function FiltrosConsultas() As FiltrosConsultas
        Return CType(Base, FiltrosConsultas)
    End Function

#Region "Acciones"


    Public Sub New(ByVal miBase As FiltrosConsultas)

        MyBase.New(miBase)

    End Sub

#End Region

#Region "Formularios de Interfaz de Usuario"

    ' ==================== Formularios asociados =============================

    Public Overrides Function FormPropiedades() As UserControl

        Return New FrmFiltros(FiltrosConsultas)

    End Function

#End Region


#Region "Acciones"

    <Accion("Nuevo filtro", 1), ExcelVisible()> Public Sub NuevoFiltro()

        ' The collection passes itself as the argument, whereas a folder filter passes itself when
        ' it creates children.
        Dim Consulta As FiltroConsulta = FiltrosConsultas.NuevoFiltroConsulta(FiltrosConsultas)

        'Mostramos las propiedades y si no se accede lo borramos
        If Not Consulta.UI.AbrirPropiedades() Then Consulta.EliminaElemento()

    End Sub

    ''' <summary>
    ''' Both grouping actions differ only in the TiposUnionFiltros value handed to NuevaUnion.
    ''' </summary>
    <Accion("Nuevo filtro Y", 2), ExcelVisible()> Public Sub NuevoGrupoAND()
        FiltrosConsultas.NuevaUnion(TiposUnionFiltros.[AND])
    End Sub
    <Accion("Nuevo filtro O", 3), ExcelVisible()> Public Sub NuevoGrupoOR()
        FiltrosConsultas.NuevaUnion(TiposUnionFiltros.[OR])
    End Sub

#End Region

End Class
End Namespace
