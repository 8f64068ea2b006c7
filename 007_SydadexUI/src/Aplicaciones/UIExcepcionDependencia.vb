' Ties an ExcepcionDependencia element to its UI wrapper through the metaclass attribute and a
' typed accessor; it defines no actions.
Imports System.Windows.Forms
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Namespace Aplicaciones
<AttMetaClase(TiposBase.ExcepcionDependencia)> Class UIExcepcionDependencia
    Inherits UIBase
    Public Function ExcepcionDependencia() As ExcepcionDependencia
        Return Base
    End Function
    Public Sub New(ByVal miBase As ExcepcionDependencia)
        MyBase.New(miBase)
    End Sub
End Class
End Namespace
