Imports System.IO.Compression
Imports System.Runtime.CompilerServices

''' <summary>
''' A stream's whole content compressed as the text that String.UnZipToStream reads back: GZip,
''' carried as URL-safe Base64.
''' </summary>
Public Module ExtensionesDeStreamZip

    <Extension>
    Public Function Zip(input As IO.Stream) As String
        If input.CanSeek Then input.Position = 0
        Using output As New IO.MemoryStream
            Using gzip As New GZipStream(output, CompressionMode.Compress, True)
                input.CopyTo(gzip)
            End Using
            Return Convert.ToBase64String(output.ToArray()).Replace("+"c, "-"c).Replace("/"c, "_"c).Replace("=", String.Empty)
        End Using
    End Function

End Module
