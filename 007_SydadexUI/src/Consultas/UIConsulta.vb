' Presentation class for a query business object. It wraps the object passed to its constructor,
' puts the properties icon on its one action in PostConstructor, and answers FormPropiedades with
' a FrmConsulta editor bound to that object.
Imports Sydadex.BI
Imports Sydadex.BI.Core
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.DatosPersistentes
Imports Sydadex.UI.Comun

Namespace Consultas
<AttMetaClase(TiposBase.Consulta)>
Friend Class UIConsulta
    Inherits UIBase 'Clase base de la que deben heredar las clase de presentación en el cliente

    ''' <summary>
    ''' The cast relies on Base being the Consulta handed to the constructor.
    ''' </summary>
    Public Function Consulta() As Consulta
        Return CType(Base, Consulta)
    End Function

    Public Sub New(ByVal miBase As Consulta)

        MyBase.New(miBase)

    End Sub

#Region "Acciones"

    ' ==================== Operaciones mágicas ===============================

    Public Overrides Sub PostConstructor()

        ' ==================== Iconos de acciones mágicas ====================

        AutoAcciones.EstablecerIcono(AddressOf AbrirPropiedades, BI.Repositorio.Repo.IcoPropiedades16)

    End Sub

#End Region

#Region "Formularios de Interfaz de Usuario"

    ' ==================== Formularios asociados =============================

    Public Overrides Function FormPropiedades() As UserControl

        ' Each call builds a new editor control for the current query.
        Return New FrmConsulta(Consulta)

    End Function

    <Accion("Propiedades", 1)> Public Sub AbrirPropiedades()

        AbrePropiedades()

    End Sub

#End Region

End Class
End Namespace
