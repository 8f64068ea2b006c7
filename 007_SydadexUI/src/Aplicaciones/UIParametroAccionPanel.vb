' UI for a panel action parameter: ParametroAccionPanel returns Base as that type, and no actions
' are declared.
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Namespace Aplicaciones
<AttMetaClase(TiposBase.ParamentroAccionPanel)>
Friend Class UIParametroAccionPanel
   Inherits UIBase
   Public Function ParametroAccionPanel() As ParametroAccionPanel
      Return Base
   End Function
   Public Sub New(ByVal miBase As ParametroAccionPanel)
      MyBase.New(miBase)
   End Sub
End Class
End Namespace
