' A text, such as a web page's address, read as a site path.
Imports System.Runtime.CompilerServices

Public Module ExtensionesDePathString
    <Extension>
    Public Function ToPathString(path As String) As PathString
        Return New PathString(path)
    End Function
End Module
