Imports Sydadex.BI
Imports Sydadex.BI.Core
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.DatosPersistentes
Imports Sydadex.UI.Comun

Namespace Consultas
''' <summary>
''' Presentation for the sort order collection.
''' </summary>
<AttMetaClase(TiposBase.OrdenacionesConsulta)>
Friend Class UIOrdenacionesConsulta
    Inherits UIBase 'Clase base de la que deben heredar las clase de presentación en el cliente

    Public Function OrdenacionesConsulta() As OrdenacionesConsulta
        Return CType(Base, OrdenacionesConsulta)
    End Function

    Public Sub New(ByVal miBase As OrdenacionesConsulta)

        MyBase.New(miBase)

    End Sub

#Region "Acciones"

    <Accion("Nueva ordenación", 1), ExcelVisible()> Public Sub NuevaOrdenacion()

        ' The sort order is added to the collection before its dialog opens, so a cancelled dialog
        ' has to delete it again.
        Dim OC As OrdenacionConsulta = OrdenacionesConsulta.NuevaOrdenacion()

        'Mostramos las propiedadesz y si no se accede lo borramos
        If Not OC.UI.AbrirPropiedades() Then OC.EliminaElemento()

    End Sub

#End Region

End Class
End Namespace
