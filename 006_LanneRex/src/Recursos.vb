' Loads embedded WPF resources of the LanneRex assembly through absolute pack URIs, opening them
' as streams through the Uri extension and reading them as UTF-8 text or decoding them as frozen
' bitmaps. Decoded bitmaps are cached per URI in a module-level dictionary, which UriOf searches
' in reverse to recover the URI of a stream-built image.
Imports System.Text
Imports System.Windows
Imports System.Windows.Media
Imports System.Windows.Media.Imaging
Imports System.IO.Packaging
Imports System.IO
Imports System.Reflection
Imports Console = System.Diagnostics.Debug

Public Module Recursos

    Private LoadedImages As New Dictionary(Of Uri, BitmapImage)

    ''' <summary>
    ''' A module constructor runs before any member is used, so the pack scheme is known before the
    ''' first pack URI is parsed.
    ''' </summary>
    Sub New()
        'Registers the WPF pack:// URI scheme
        Dim packScheme = PackUriHelper.UriSchemePack
    End Sub

    Public Function CreateResourceUri(assemblyName As String, filePath As String) As Uri
        Dim resourceVirtualPath = String.Format("pack://application:,,,/{0};component/{1}", assemblyName, filePath.TrimStart("/"c))
        Return New Uri(resourceVirtualPath, UriKind.Absolute)
    End Function

    'Crea el URI del recurso
    Public Function CreateResourceUri(ByVal file As String) As Uri
        Return CreateResourceUri("LanneRex", file)
    End Function

    'Imagenes rotadas
    Private Function BitmapImageRotated(file As String, rotation As Rotation) As BitmapImage
        Try
            'Imagen
            Dim imagen As New BitmapImage()
            imagen.BeginInit()
            'Folder + rul
            imagen.UriSource = CreateResourceUri(file)
            'Rotacion
            imagen.Rotation = rotation
            imagen.EndInit()
            Return imagen
        Catch ex As Exception
            ' Any failure while building or decoding the rotated image surfaces as a new exception
            ' naming the file.
            Throw New Exception(ResourcesLiterals.ResourceNotFoundColon & file)
        End Try

    End Function

    ''' <summary>
    ''' Tries UriSource, then the image's string form parsed as an absolute URI, then the cache;
    ''' images made by BitmapImage below use StreamSource, so only the cache finds theirs, and
    ''' Nothing is returned if nothing matches.
    ''' </summary>
    Public Function UriOf(bitmapImage As ImageSource) As Uri
        'Try with the Source property
        If TypeOf bitmapImage Is BitmapImage AndAlso
            CType(bitmapImage, BitmapImage).UriSource IsNot Nothing Then

            Return CType(bitmapImage, BitmapImage).UriSource
        End If

        'Try to get absolute uri
        Dim value = bitmapImage.AbsoluteUri
        If value IsNot Nothing AndAlso value.IsAbsoluteUri Then
            Return value
        End If

        'Try to search in loadedImages (it stores the Uri used to load an image)
        Return (From keyValue In LoadedImages
                Where keyValue.Value Is bitmapImage
                Select keyValue.Key).FirstOrDefault
    End Function

    'Carga una imagen de recursos.
    Public Function BitmapImage(file As String) As BitmapImage
        Try

            Dim resourceUri = CreateResourceUri(file)

            ' Equal URIs share one cached instance, so repeated calls for one file skip reading
            ' and decoding.
            If LoadedImages.ContainsKey(resourceUri) Then

                Return LoadedImages(resourceUri)

            Else

                Dim image As New BitmapImage
                image.BeginInit()
                image.StreamSource = GetResourceStream(resourceUri)
                image.EndInit()
                ' Freezing makes the shared cached image immutable and usable from other threads.
                image.Freeze()
                LoadedImages(resourceUri) = image
                Return image

            End If

        Catch ex As IOException
            ' I/O failures propagate unwrapped; every other exception is wrapped with the file
            ' name.
            Throw ex
        Catch ex As Exception
            Throw New Exception(ResourcesLiterals.ErrorLocatingResourceColon & file, ex)
        End Try
    End Function

    Public Function ReadTextFile(resourcePath As String) As String
        Return ReadTextFile(CreateResourceUri(resourcePath))
    End Function

    Public Function ReadTextFile(absoluteUri As Uri) As String
        Using reader As New StreamReader(GetResourceStream(absoluteUri), Encoding.UTF8)
            Return reader.ReadToEnd()
        End Using
    End Function

    ''' <summary>
    ''' Uses the path's Uri property, which parses the trimmed string as an absolute URI.
    ''' </summary>
    Public Function GetResourceStream(absoluteUri As ResourcePathString) As Stream
        Return GetResourceStream(absoluteUri.Uri)
    End Function

    Public Function GetResourceStream(absoluteUri As Uri) As IO.Stream
        Return absoluteUri.GetResourceStream
    End Function

    'Trae el XML de MsSql como String
    Public Function MsSql() As String
        Return ReadTextFile(CreateResourceUri("/Parser/MsSql.xml"))
    End Function

End Module
