' Extension that opens the application resource stream named by an absolute Uri.
Imports System.Windows

Public Module ExtensionesDeUri

    <System.Runtime.CompilerServices.Extension>
    Public Function GetResourceStream(absoluteUri As Uri) As IO.Stream
        Return Application.GetResourceStream(absoluteUri).Stream
    End Function
End Module
