' Creates a new dependency and opens its properties; when that returns False the dependency is
' deleted again, so a cancelled creation leaves nothing behind.
Imports System.Windows.Forms
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Namespace Aplicaciones
<AttMetaClase(TiposBase.Dependencias)> Class UIDependencias
    Inherits UIBase

    Public Function Dependencias() As Dependencias
        Return Base
    End Function

    Public Sub New(ByVal miBase As Dependencias)
        MyBase.New(miBase)
    End Sub

    <Accion("Nueva dependencia", 1)> Public Sub NuevaDependencia()
        Dim nd As Dependencia = Dependencias.NuevaDependencia
        If Not nd.UI.AbrirPropiedades Then nd.EliminaElemento()
    End Sub

End Class
End Namespace
