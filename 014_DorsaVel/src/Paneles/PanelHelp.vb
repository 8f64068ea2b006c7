Imports System.Windows.Controls

Namespace Paneles
    ''' <summary>Help note of a panel; HelpKey names the help topic.</summary>
    Public Class PanelHelp
        Inherits ContentControl

        Public Property HelpKey As String
    End Class
End Namespace
