Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService

Namespace Aplicaciones
    <AttMetaClase(TiposBase.Panel, TiposBase.Paneles)>
    Public NotInheritable Class Panel
        Inherits ClaseBase

        Public Sub New(ByVal padre As ClaseBase, ByVal dr As DataRow)
            MyBase.New(padre, dr)
        End Sub
    End Class
End Namespace
