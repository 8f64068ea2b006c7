' UI for a panel's series collection: Series returns Base as Series, with no actions.
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Namespace Aplicaciones
<AttMetaClase(TiposBase.Series)>
Friend Class UISeries
   Inherits UIBase
   Public Function Series() As Series
      Return Base
   End Function
   Public Sub New(ByVal miBase As Series)
      MyBase.New(miBase)
   End Sub
End Class
End Namespace
