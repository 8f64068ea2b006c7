Imports Sydadex.BI
Imports Sydadex.BI.Core
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.DatosPersistentes
Imports Sydadex.UI.Comun

Namespace Consultas
''' <summary>
''' Presentation for a single filter or a filter folder. Every action and the properties form depend
''' on EsCarpeta.
''' </summary>
<AttMetaClase(TiposBase.FiltroConsulta)>
Friend Class UIFiltroConsulta
    Inherits UIBase 'Clase base de la que deben heredar las clase de presentación en el cliente

    Public Function FiltroConsulta() As FiltroConsulta
        Return CType(Base, FiltroConsulta)
    End Function

    Public Sub New(ByVal miBase As FiltroConsulta)

        MyBase.New(miBase)

    End Sub

#Region "Acciones"

    Public Overrides Sub PostConstructor()

        AutoAcciones.EstablecerIcono(AddressOf AbrirPropiedades, BI.Repositorio.Repo.IcoPropiedades16)
        AutoAcciones.EstablecerIcono(AddressOf EliminaElemento, BI.Repositorio.Repo.IcoEliminar16)

        ' Only folders can hold children, so plain filters hide the three actions that create
        ' children. The actions still check EsCarpeta themselves, so a call that skips the menu
        ' gets an error message instead.
        If Not FiltroConsulta.EsCarpeta Then
            AutoAcciones.OcultarAccion(AddressOf NuevoFiltro)
        End If

        If Not FiltroConsulta.EsCarpeta Then
            AutoAcciones.OcultarAccion(AddressOf NuevoGrupoAND)
        End If

        If Not FiltroConsulta.EsCarpeta Then
            AutoAcciones.OcultarAccion(AddressOf NuevoGrupoOR)
        End If

    End Sub

    Public Overrides Function FormPropiedades() As UserControl

        ' Folders get the group form and plain filters get the single-filter form. Both receive
        ' the same object.
        If FiltroConsulta.EsCarpeta Then
            Return New FrmFiltroConsultaGrupo(FiltroConsulta)
        Else
            Return New FrmFiltroConsulta(FiltroConsulta)
        End If

    End Function

    <Accion("Propiedades", 1), ExcelVisible()> Public Sub AbrirPropiedades()

        AbrePropiedades()

    End Sub

    <Accion("Eliminar", 5), ExcelVisible()> Public Sub EliminaElemento()

        Base.EliminaElemento()

    End Sub

#Region "Acciones relativas a grupos de filtros"
    'Son acciones que solo se ven cuando se trabaja con in filtro de tipo carpeta
    'Acciones relativas a los hijos

    <Accion("Nuevo filtro", 2), ExcelVisible()> Public Sub NuevoFiltro()

        'Sólo permitimos creación de hijos si el filtro es de tipo carpeta
        If FiltroConsulta.EsCarpeta Then

            'Creamos el hijo
            Dim Consulta As FiltroConsulta = FiltroConsulta.FiltrosConsultas.NuevoFiltroConsulta(FiltroConsulta)

            'Mostramos las propiedades y si no se accede lo borramos
            If Not Consulta.UI.AbrirPropiedades() Then Consulta.EliminaElemento()

        Else
            Sydadex.UI.Comun.Box.MensajeCritico("Operación no disponible")
        End If

    End Sub

    ''' <summary>
    ''' Adds a child group joined with Y (AND). Nothing opens for editing and nothing is deleted on
    ''' cancel, unlike NuevoFiltro.
    ''' </summary>
    <Accion("Nuevo filtro Y", 3), ExcelVisible()> Public Sub NuevoGrupoAND()
        'Sólo permitimos creación de hijos si el filtro es de tipo carpeta
        If FiltroConsulta.EsCarpeta Then
            FiltroConsulta.NuevaUnion(TiposUnionFiltros.[AND])
        Else
            Sydadex.UI.Comun.Box.MensajeCritico("Operación no disponible")
        End If
    End Sub
    <Accion("Nuevo filtro O", 4), ExcelVisible()> Public Sub NuevoGrupoOR()
        'Sólo permitimos creación de hijos si el filtro es de tipo carpeta
        If FiltroConsulta.EsCarpeta Then
            FiltroConsulta.NuevaUnion(TiposUnionFiltros.[OR])
        Else
            Sydadex.UI.Comun.Box.MensajeCritico("Operación no disponible")
        End If

    End Sub

#End Region

#End Region

End Class
End Namespace
