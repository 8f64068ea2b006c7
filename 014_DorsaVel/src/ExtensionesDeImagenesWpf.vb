Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Text.RegularExpressions
Imports System.Windows.Media
Imports System.Windows.Media.Imaging
Imports ValmeZo

''' <summary>
''' Turns the images ValmeZo names (the Images16/24/32 enums, the Image attribute on enum members
''' and raw IImageBytes) into WPF images. ValmeZo has no WPF reference, so this lives here.
''' An enum member's file is /Resources/img/&lt;size&gt;/ plus its name in lower case with an
''' underscore before each inner capital (DocumentChart gives document_chart.png). A member with
''' no such file gives Nothing.
''' </summary>
Public Module ExtensionesDeImagenesWpf

    <Extension>
    Public Function ToBitmapImage(img As Images16) As BitmapImage
        Return EnumImage("16x16", img.ToString)
    End Function

    <Extension>
    Public Function ToBitmapImage(img As Images24) As BitmapImage
        Return EnumImage("24x24", img.ToString)
    End Function

    <Extension>
    Public Function ToBitmapImage(img As Images32) As BitmapImage
        Return EnumImage("32x32", img.ToString)
    End Function

    ''' <summary>The 16 image named by the member's Image attribute; Nothing without one.</summary>
    <Extension>
    Public Function Image16(e As [Enum]) As BitmapImage
        Dim size = ImageOf(e)?.Image16
        Return If(size.HasValue, size.Value.ToBitmapImage, Nothing)
    End Function

    <Extension>
    Public Function Image24(e As [Enum]) As BitmapImage
        Dim size = ImageOf(e)?.Image24
        Return If(size.HasValue, size.Value.ToBitmapImage, Nothing)
    End Function

    <Extension>
    Public Function Image32(e As [Enum]) As BitmapImage
        Dim size = ImageOf(e)?.Image32
        Return If(size.HasValue, size.Value.ToBitmapImage, Nothing)
    End Function

    ''' <summary>Decodes the bytes whatever their format; no bytes give Nothing.</summary>
    <Extension>
    Public Function ToImageSource(img As IImageBytes) As ImageSource
        If img Is Nothing OrElse img.Data Is Nothing OrElse img.Data.Length = 0 Then Return Nothing
        Dim bmp As New BitmapImage
        Using ms As New MemoryStream(img.Data)
            bmp.BeginInit()
            bmp.CacheOption = BitmapCacheOption.OnLoad
            bmp.StreamSource = ms
            bmp.EndInit()
        End Using
        bmp.Freeze()
        Return bmp
    End Function

    Private Function ImageOf(e As [Enum]) As ImageAttribute
        If e Is Nothing Then Return Nothing
        Dim field = e.GetType.GetField(e.ToString)
        If field Is Nothing Then Return Nothing
        Return field.GetCustomAttributes(GetType(ImageAttribute), False).OfType(Of ImageAttribute).FirstOrDefault
    End Function

    Private Function EnumImage(folder As String, name As String) As BitmapImage
        Dim file = Regex.Replace(name, "(?<=[a-z0-9])([A-Z])", "_$1").ToLowerInvariant & ".png"
        Try
            Return Recursos.BitmapImage(String.Format("/Resources/img/{0}/{1}", folder, file))
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Module
