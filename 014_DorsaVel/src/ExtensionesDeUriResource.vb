Imports System.IO

Public Module ExtensionesDeUriResource
    ''' <summary>
    ''' Get a resource stream from absoluteUri.
    ''' </summary>
    <Runtime.CompilerServices.Extension>
    Public Function GetResourceStream(ByVal absoluteUri As Uri) As Stream
        ' Returns the resource's own stream. The caller is responsible for disposing it.
        Return Windows.Application.GetResourceStream(absoluteUri).Stream
    End Function

End Module
