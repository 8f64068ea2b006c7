' Adds a new complement and opens its properties; if that returns False the complement is deleted
' again, so cancelling leaves no empty entry.
Imports System.Windows.Forms
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

Namespace Aplicaciones
<AttMetaClase(TiposBase.Complementos)> Class UIComplementos
    Inherits UIBase

    Public Function Complementos() As Complementos
        Return Base
    End Function

    Public Sub New(ByVal miBase As Complementos)
        MyBase.New(miBase)
    End Sub

    <Accion("Nuevo complemento", 1)> Public Sub NuevoComplemento()
        Dim np As Complemento = Me.Complementos.NuevoComplemento
        If Not np.UI.AbrirPropiedades Then np.EliminaElemento()
    End Sub

End Class
End Namespace
