' URI helpers for resource paths. CombineUrl joins a base and a path. A relative base is resolved
' against a dummy host, and the host is stripped again afterwards. GetFilename and the helpers
' built on it take the last URI segment.
Namespace Reporting
Public Class Rutas

    Public Shared Function CombineUrl(ByVal url As Uri, ByVal path As String) As Uri
        ' Hay que evitar el bug con System.Uri cuando hay una última
        ' barra. Este truco debería funcionar pe....
        If url.IsAbsoluteUri Then
            Return New Uri(url, path)
        Else
            Dim baseDummy = New Uri("http://www.dummy.com")
            ' A trailing slash makes the path go under the last segment instead of replacing it.
            ' Example: url "resources" and path "site" give AbsolutePath "/resources/site". The
            ' leading slash is trimmed because url had none, which gives "resources/site".
            baseDummy = New Uri(baseDummy, url.ToString.TrimEnd("/"c) & "/")
            baseDummy = New Uri(baseDummy, path)
            If Not url.ToString.StartsWith("/") Then
                Return New Uri(baseDummy.AbsolutePath.TrimStart("/"c), UriKind.Relative)
            Else
                Return New Uri(baseDummy.AbsolutePath, UriKind.Relative)
            End If
        End If
    End Function

    Public Shared Function CombineUrl(ByVal url As Uri, ByVal path As Uri) As Uri
        Return CombineUrl(url, path.ToString)
    End Function


    Public Shared Function GetFilename(Uri As Uri) As String
        Return ToAbsoulta(Uri).Segments.Last
    End Function

    Public Shared Function GetFileNameWithoutExtension(Uri As Uri) As String
        Return System.IO.Path.GetFileNameWithoutExtension(GetFilename(Uri))
    End Function

    Public Shared Function GetExtension(Uri As Uri) As String
        Return System.IO.Path.GetExtension(GetFilename(Uri))
    End Function

    Private Shared Function ToAbsoulta(Uri As Uri) As Uri
        If Uri.IsAbsoluteUri Then Return Uri
        ' A relative URI is resolved against a dummy host so that Segments can be used. For
        ' example, "informes/ventas.cshtml" gives "ventas.cshtml".
        Return New Uri(New Uri("http://example.com"), Uri.ToString)
    End Function

End Class
End Namespace
