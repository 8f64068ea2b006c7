Imports System.Windows.Controls

Namespace Componentes
    ''' <summary>Tab control of the query editor's views.</summary>
    Public Class CheckeableTabControl
        Inherits TabControl
    End Class
End Namespace
