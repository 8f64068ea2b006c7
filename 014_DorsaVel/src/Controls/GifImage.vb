Imports System.Windows.Controls

Namespace Controls
    ''' <summary>Image of an animated GIF (WPF shows its first frame).</summary>
    Public Class GifImage
        Inherits Image
    End Class
End Namespace
