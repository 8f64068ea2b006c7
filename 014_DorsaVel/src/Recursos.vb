' Builds pack URIs for assembly resources, defaulting to DorsaVel, and loads bitmaps from them.
' Each frozen bitmap is cached by URI in LoadedImages. UriOf maps an image back to a URI, trying
' UriSource, then the image's text form, then the cache.
Imports System.Collections.Generic
Imports System.IO
Imports System.IO.Packaging
Imports System.Text
Imports System.Windows.Media
Imports System.Windows.Media.Imaging
Imports ValmeZo.Language

Public Module Recursos

    Sub New()
        ' Reading UriSchemePack runs PackUriHelper's static setup, which registers the pack
        ' scheme.
        Dim u = PackUriHelper.UriSchemePack
    End Sub

    Public Function CreateResourceUri(ByVal assemblyName As String, ByVal [filePath] As String) As Uri
        Dim uriString = String.Format("pack://application:,,,/{0};component/{1}", assemblyName, [filePath].TrimStart("/"))
        Return New Uri(uriString, UriKind.Absolute)
    End Function

    Public Function CreateResourceUri(ByVal [file] As String) As Uri
        Return CreateResourceUri("DorsaVel", [file])
    End Function

    Private LoadedImages As New Dictionary(Of Uri, BitmapImage)

    Private Function BitmapImageRotated(ByVal [file] As String, ByVal rotation As Rotation) As BitmapImage
        Try
            Dim img As New BitmapImage
            img.BeginInit()
            img.UriSource = CreateResourceUri([file])
            img.Rotation = rotation
            img.EndInit()

            Return img
        Catch ex As Exception
            Throw New Exception(String.Format("{0} {1}", Literals.ResourceNotFoundColon, [file]))
        End Try
    End Function

    Public Function UriOf(ByVal bitmapImage As ImageSource) As Uri
        If TypeOf bitmapImage Is BitmapImage AndAlso CType(bitmapImage, BitmapImage).UriSource IsNot Nothing Then
            UriOf = CType(bitmapImage, BitmapImage).UriSource
        Else
            Dim u As Uri = bitmapImage.AbsoluteUri
            If u IsNot Nothing AndAlso u.IsAbsoluteUri Then
                UriOf = u
            Else
                ' Bitmaps from BitmapImage are loaded from a stream and have no UriSource, so they
                ' are found only through this reverse cache lookup.
                UriOf = LoadedImages.Where(Function(keyvalue) keyvalue.Value Is bitmapImage).Select(Function(keyValue) keyValue.Key).FirstOrDefault
            End If
        End If
    End Function

    Public Function BitmapImage(ByVal [file] As String) As BitmapImage
        Try
            Dim u As Uri = CreateResourceUri([file])
            ' A repeated file returns the same cached instance. A new bitmap is frozen, so it can
            ' be shared across threads, before it is stored.
            If LoadedImages.ContainsKey(u) Then
                BitmapImage = LoadedImages.Item(u)
            Else
                Dim img As New BitmapImage
                img.BeginInit()
                img.StreamSource = GetResourceStream(u)
                img.EndInit()
                img.Freeze()

                LoadedImages.Item(u) = img
                BitmapImage = img
            End If
        Catch ex As IOException
            Throw ex
        Catch ex As Exception
            Throw New Exception(String.Format("{0} {1}", Literals.ErrorLocatingResourceColon, [file]), ex)
        End Try
    End Function

    Public Function ReadTextFile(ByVal absoluteUri As Uri) As String
        ' Reads the whole resource as UTF-8, and disposing the reader also disposes the stream.
        Using reader As New StreamReader(GetResourceStream(absoluteUri), Encoding.UTF8)
            Return reader.ReadToEnd
        End Using
    End Function

    Public Function GetResourceStream(ByVal absoluteUri As ResourcePathString) As Stream
        Return GetResourceStream(absoluteUri.Uri)
    End Function

    ''' <summary>
    ''' Get a resource stream from absoluteUri.
    ''' </summary>
    Public Function GetResourceStream(ByVal absoluteUri As Uri) As Stream
        Return absoluteUri.GetResourceStream
    End Function

End Module
