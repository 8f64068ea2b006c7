Imports System.Windows.Media

Public Module ExtensionesDeImageSource

    ''' <summary> Replaces the need for an instance of Uri to interoperate with IO.Stream </summary>
    <System.Runtime.CompilerServices.Extension>
    Public Function AbsoluteUri(imageSource As ImageSource) As Uri
        Const Absolute As UriKind = UriKind.Absolute

        ' ToString gives the image's string form; only a well-formed absolute string becomes a
        ' Uri, and any failure yields Nothing, so callers must check.
        Dim uriString = imageSource.ToString

        Try
            If Uri.IsWellFormedUriString(uriString, Absolute) Then
                Return New Uri(uriString, Absolute)
            End If

            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Module
