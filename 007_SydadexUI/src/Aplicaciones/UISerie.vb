' UI for one chart series: Serie returns Base as Serie, and no actions are declared.
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Namespace Aplicaciones
<AttMetaClase(TiposBase.Serie)>
Friend Class UISerie
   Inherits UIBase
   Public Function Serie() As Serie
      Return Base
   End Function
   Public Sub New(ByVal miBase As Serie)
      MyBase.New(miBase)
   End Sub
End Class
End Namespace
