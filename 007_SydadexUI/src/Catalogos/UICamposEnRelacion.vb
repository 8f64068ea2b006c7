' Connects the CamposEnRelacion collection to the catalog UI through AttMetaClase, with only a
' typed accessor over Base.
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Catalogos

Namespace Catalogos

    <AttMetaClase(TiposBase.CamposEnRelacion)> _
    Friend Class UICamposEnRelacion
        Inherits UIBase

        Function CamposEnRelacion() As CamposEnRelacion
            Return CType(Base, CamposEnRelacion)
        End Function

        Sub New(ByVal miBase As CamposEnRelacion)
            MyBase.New(miBase)
        End Sub

    End Class
End Namespace
