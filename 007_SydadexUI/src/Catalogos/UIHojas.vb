' Wraps the sheet collection for the user interface and only exposes it typed as Hojas, with no
' actions of its own.
Namespace Catalogos

    <BI.Core.AttMetaClase(BI.Core.TiposBase.Hojas)> _
    Friend Class UIHojas
        Inherits Comun.UIBase

#Region "Constructores"

        Public Sub New(ByVal miBase As BI.Catalogos.Hojas)
            MyBase.New(miBase)
        End Sub

#End Region

#Region "PropFuncDominio"

        Public Function Hojas() As BI.Catalogos.Hojas
            Return Base
        End Function

#End Region

    End Class

End Namespace
