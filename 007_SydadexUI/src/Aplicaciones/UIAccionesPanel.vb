' Offers one action that creates a panel action and opens its properties; if that returns False
' the new action is deleted, so cancelling leaves nothing behind.
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Namespace Aplicaciones
<AttMetaClase(TiposBase.AccionesPanel)> Class UIAccionesPanel
    Inherits UIBase

    Public Function AccionesPanel() As AccionesPanel
        Return Base
    End Function

    Public Sub New(ByVal miBase As AccionesPanel)
        MyBase.New(miBase)
    End Sub

    <Accion("Nueva acción", 1)> Public Sub NuevaPanel()
        Dim np As AccionPanel = AccionesPanel.NuevaAccion
        If Not np.UI.AbrirPropiedades Then np.EliminaElemento()
    End Sub

End Class
End Namespace
