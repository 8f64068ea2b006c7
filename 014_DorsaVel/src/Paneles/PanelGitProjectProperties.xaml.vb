Namespace Paneles
Partial Public Class PanelGitProjectProperties

End Class
End Namespace
