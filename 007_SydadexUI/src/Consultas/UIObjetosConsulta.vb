Imports Sydadex.BI
Imports Sydadex.BI.Core
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.DatosPersistentes
Imports Sydadex.UI.Comun

Namespace Consultas
''' <summary>
''' Presentation for the column collection.
''' </summary>
<AttMetaClase(TiposBase.ObjetosConsulta)>
Friend Class UIObjetosConsulta
    Inherits UIBase 'Clase base de la que deben heredar las clase de presentación en el cliente

    Public Function ObjetosConsulta() As ObjetosConsulta
        Return CType(Base, ObjetosConsulta)
    End Function

    Public Sub New(ByVal miBase As ObjetosConsulta)

        MyBase.New(miBase)

    End Sub

#Region "Acciones"

    <Accion("Nuevo objeto", 1), ExcelVisible()> Public Sub NuevoObjeto()

        ' The column already exists in the collection before the dialog opens, which is why a
        ' cancelled dialog deletes it.
        Dim OC As ObjetoConsulta = ObjetosConsulta.NuevoObjetoConsulta()

        'Mostramos las propiedades y si no se accede lo borramos
        If Not OC.UI.AbrirPropiedades() Then OC.EliminaElemento()

    End Sub

#End Region

End Class
End Namespace
