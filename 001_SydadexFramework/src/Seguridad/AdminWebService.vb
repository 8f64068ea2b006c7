' Helpers that update a web service's files from a zip archive. One checks whether every file
' entry already exists in a target folder. Another extracts all entries over that folder and logs
' progress in a StringBuilder. A third lists entry names with their modification dates. Only
' shared members are offered, since the constructor is private.
Imports Ionic.Utils.Zip
Namespace Seguridad
''' <summary>
''' Esta clase facilita las operaciones de actualización de webservice, mediante archivos zip
''' </summary>
Public NotInheritable Class AdminWebService

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Directory entries are ignored. The result is False at the first missing file, and an empty
    ''' zip gives True.
    ''' </summary>
    Public Shared Function VerificarExistenciaWebService(z As ZipFile, path As String) As Boolean
        For Each f In z.Entries
            If Not f.IsDirectory AndAlso Not IO.File.Exists(System.IO.Path.Combine(path, f.FileName)) Then
                Return False
            End If
        Next
        Return True
    End Function

    Public Shared Sub CopiarWebService(z As ZipFile, path As String,
                                 sb As System.Text.StringBuilder)

        ' Every entry is checked before any is extracted, so one entry outside the folder aborts
        ' the update before any file is overwritten.
        For Each file In z.Entries
            If Not DentroDeCarpeta(path, file.FileName) Then
                Throw New IO.IOException(String.Format("La entrada {0} queda fuera de la carpeta de destino.", file.FileName))
            End If
        Next

        sb.AppendLine("Actualizando Web Service:")
        For Each file In z.Entries
            sb.AppendLine(String.Format("  Actualizando {0} ({1} bytes)...", file.FileName, file.UncompressedSize))
            ' Passing True makes Extract overwrite existing files.
            file.Extract(path, True)
        Next
        sb.AppendLine("El servidor se ha actualizado correctamente.")
        sb.AppendLine("")
    End Sub


    Private Shared Function DentroDeCarpeta(carpeta As String, nombre As String) As Boolean
        Dim raiz = IO.Path.GetFullPath(If(String.IsNullOrEmpty(carpeta), ".", carpeta))
        ' The added separator stops "C:\web" from accepting "C:\web2\x". For example, entry
        ' "..\otro\a.dll" resolves to "C:\otro\a.dll", which is rejected. An empty folder means
        ' the current directory.
        raiz = raiz.TrimEnd(IO.Path.DirectorySeparatorChar, IO.Path.AltDirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
        Dim destino = IO.Path.GetFullPath(IO.Path.Combine(raiz, nombre))
        ' The second test accepts an entry that resolves to the folder itself, such as ".".
        Return destino.StartsWith(raiz, StringComparison.OrdinalIgnoreCase) OrElse
            String.Equals(destino, raiz.TrimEnd(IO.Path.DirectorySeparatorChar), StringComparison.OrdinalIgnoreCase)
    End Function


    Public Shared Function NombreArchivosServidor(z As ZipFile) As IEnumerable(Of String)
        Dim rtn As New List(Of String)
        For Each file In z.Entries
            ' The date is formatted with the current culture's short date pattern.
            rtn.Add(String.Format("   {0} ({1})", file.FileName, file.LastModified.ToShortDateString))
        Next
        Return rtn
    End Function


End Class
End Namespace
