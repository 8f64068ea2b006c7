' Presentation class for the collection of query hierarchies, with one action that hands the
' collection's EliminaHijos the job of removing its entries.
Imports Sydadex.BI
Imports Sydadex.BI.Core
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.DatosPersistentes
Imports Sydadex.UI.Comun

Namespace Consultas
<AttMetaClase(TiposBase.JerarquiasConsulta)>
Friend Class UIJerarquiasConsulta
    Inherits UIBase 'Clase base de la que deben heredar las clase de presentación en el cliente

    Public Function JerarquiasConsulta() As JerarquiasConsulta
        Return CType(Base, JerarquiasConsulta)
    End Function


#Region "Acciones"

    Public Sub New(ByVal miBase As JerarquiasConsulta)

        MyBase.New(miBase)

    End Sub


#End Region


#Region "Acciones"

    ''' <summary>
    ''' Listed under the label Eliminar jerarquía, this calls EliminaHijos on the collection instead
    ''' of deleting through Base.
    ''' </summary>
    <Accion("Eliminar jerarquía", 1)> Public Sub NuevoFormatoCondicional()

        JerarquiasConsulta.EliminaHijos()

    End Sub

#End Region


End Class
End Namespace
