' Turns an image source's text form into an absolute Uri if that text is a well-formed absolute
' URI; otherwise, or if building it throws, returns Nothing.
Imports System.Windows.Media

Public Module ExtensionesDeImageSourceResource

    <Runtime.CompilerServices.Extension>
    Public Function AbsoluteUri(ByVal imageSource As ImageSource) As Uri
        Dim u As String = imageSource.ToString

        Try
            If Uri.IsWellFormedUriString(u, UriKind.Absolute) Then
                Return New Uri(u, UriKind.Absolute)
            End If

            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Module
