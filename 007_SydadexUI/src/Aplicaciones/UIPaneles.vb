' UI for a report's panel collection: Paneles returns Base as Paneles, and no actions are
' declared.
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Namespace Aplicaciones
<AttMetaClase(TiposBase.Paneles)>
Friend Class UIPaneles
   Inherits UIBase
   Public Function Paneles() As Paneles
      Return Base
   End Function
   Public Sub New(ByVal miBase As Paneles)
      MyBase.New(miBase)
   End Sub
End Class
End Namespace
