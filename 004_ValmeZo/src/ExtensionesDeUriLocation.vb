Imports System.IO
Imports System.Runtime.CompilerServices

Public Module ExtensionesDeUriLocation
    <Extension>
    Public Function ToUriLocation(uri As Uri) As UriLocation
        Return If(uri Is Nothing, Nothing, New UriLocation(uri))
    End Function

    ''' <summary>
    ''' The file the address names: a file of this machine, a file read over HTTP, or Nothing for
    ''' any other scheme.
    ''' </summary>
    <Extension>
    Public Function ToLocation(uri As Uri) As IReadableFileLocation
        If uri Is Nothing OrElse Not uri.IsAbsoluteUri Then Return Nothing
        If uri.IsFile Then Return New FileLocation(New FileInfo(uri.LocalPath))
        If uri.Scheme = Uri.UriSchemeHttp OrElse uri.Scheme = Uri.UriSchemeHttps Then Return New UriLocation(uri)
        Return Nothing
    End Function
End Module
