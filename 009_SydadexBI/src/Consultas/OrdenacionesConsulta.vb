Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService

Namespace Consultas
    <AttMetaClase(TiposBase.OrdenacionesConsulta, TiposBase.Consulta)>
    Public NotInheritable Class OrdenacionesConsulta
        Inherits ClaseBase

        Public Sub New(ByVal padre As ClaseBase, ByVal dr As DataRow)
            MyBase.New(padre, dr)
        End Sub
    End Class
End Namespace
