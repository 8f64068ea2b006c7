' Connects a CampoEnRelacion to the catalog UI through AttMetaClase. It adds only a typed accessor
' over Base and no commands.
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Catalogos

Namespace Catalogos

    <AttMetaClase(TiposBase.CampoEnRelacion)> _
    Friend Class UICampoEnRelacion
        Inherits UIBase

        Function CampoEnRelacion() As BI.Catalogos.CampoEnRelacion
            Return CType(Base, BI.Catalogos.CampoEnRelacion)
        End Function

        Sub New(ByVal miBase As CampoEnRelacion)
            MyBase.New(miBase)
        End Sub

    End Class
End Namespace
