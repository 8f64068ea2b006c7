Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Xml.Linq
Imports System.Text
Imports Sydadex.Sql
Imports System.Reflection
Imports System.Collections.Concurrent


Public Module ExtensionesDeFileInfo

    Public Const ProjectFileName As String = "Sydadex.etlproj"

    Public ReadOnly ImageFileExtensions As IEnumerable(Of FileExtensions) = {FileExtensions.ImageFiles, FileExtensions.png, FileExtensions.jpeg, FileExtensions.bmp, FileExtensions.tiff, FileExtensions.emf}


    ''' <summary>
    ''' Keyed by full path. Each entry holds an open read stream shared only for reading, so other
    ''' handles can read the file but not write it until UnLockFile closes and removes the entry.
    ''' </summary>
    Dim LockedFiles As ConcurrentDictionary(Of String, FileStream) = New ConcurrentDictionary(Of String, FileStream)
    Private DicHttpContent As New FileContentDictionary(Of String)
    Private FastReader As New FileContentDictionary(Of RouteFile)
    Private DicReadContentWithoutYaml As New FileContentDictionary(Of String)


    <Extension()>
    Private Function PreExtension(fi As FileInfo) As String
        ' Returns the last dotted segment of the name without its extension, in lower case. A name
        ' part "site.en" gives "en"; with no inner dot the whole name part is returned.
        Return NameWithoutExtension(fi).Split(".").LastOrDefault.ToLowerInvariant
    End Function

    ''' <summary>
    ''' Elimina la cabecera yaml del archivo y aplica las variables del contexto de su carpeta
    ''' </summary>
    ''' <param name="fi"></param>
    <Extension> Public Function RemoveCabeceraYamlAndApplyVariables(fi As FileInfo) As Object
        ' The header is removed before the replacements, so its text is never substituted or
        ' returned.
        Dim contenido As String = fi.RemoveYamlHeader(Nothing)
        Dim context As EngineContext = fi.Directory.EngineContext
        Return contenido.ApplyReplacements(context)
    End Function

    ''' <summary>
    ''' Abrir el explorador de archivos apuntando a la ubicación
    ''' </summary>
    ''' <param name="fi"></param>
    <Extension> Public Sub AbrirUbicacion(fi As FileInfo)
        Try
            ' "/select," opens the containing folder with the file highlighted.
            Process.Start("explorer.exe", $"/select, {fi.FullName}")
        Catch ex As Exception
            ex.Box
        End Try
    End Sub

    ''' <summary>
    ''' Elimina un archivo pidiendo primero la confirmación
    ''' </summary>
    ''' <param name="fi"></param>
    <Extension> Public Sub EliminarArchivoPidiendoConfirmacion(fi As FileInfo)
        ' Refreshed so Exists reflects the disk now, not the state cached when the FileInfo was
        ' built.
        fi.Refresh()

        If fi.Exists Then
            Dim sb As New StringBuilder
            sb.Append(fi.FullName)
            sb.AppendLine()
            sb.AppendLine(Language.Literals.DeleteFileConfirmation)

            If Question(sb.ToString) Then
                fi.EliminarArchivoSinPreguntar
            End If
        End If
    End Sub

    ''' <summary>
    ''' Elimina un archivo sin preguntar
    ''' </summary>
    ''' <param name="fi"></param>
    <Extension> Public Sub EliminarArchivoSinPreguntar(fi As FileInfo)
        fi.Refresh()

        If fi.Exists Then
            Try
                fi.Delete()
            Catch ex As Exception
                ex.Box
            End Try
            ' Refreshed so the caller's instance reports the file as gone.
            fi.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Copia un archivo
    ''' </summary>
    <Extension> Public Function CopyToFile(fichero As FileInfo, target As FileInfo) As FileInfo
        If fichero.IsSameFile(target) Then Return target
        target.Directory.CreateIfNotExists
        ' The existing target is deleted because CopyTo without overwrite throws when the
        ' destination exists.
        target.DeleteIfExists
        Dim resultado = fichero.CopyTo(target.ToString)
        ' Refreshed so callers holding this target see it as existing.
        target.Refresh()
        Return resultado
    End Function
    ''' <summary>
    ''' Mueve un archivo a la ubicación indicada
    ''' </summary>
    <Extension> Public Function MoveToFile(fichero As FileInfo, target As FileInfo) As FileInfo
        ' The source is deleted only after the copy returns. If the copy throws, the source stays
        ' in place.
        Dim resultado = fichero.CopyToFile(target)
        If Not fichero.IsSameFile(target) Then fichero.DeleteIfExists
        Return resultado
    End Function
    ''' <summary>
    ''' Renombra un archivo
    ''' </summary>
    ''' <param name="file"></param>
    ''' <param name="name"></param>
    <Extension> Public Function RenameFile(file As FileInfo, name As String) As FileInfo
        Dim source As FileInfo = file.Directory.Combine(file.Name)
        Dim target As FileInfo = file.Directory.Combine(name)
        ' MoveTo changes the path of the instance it is called on. A fresh FileInfo is used so the
        ' caller's object keeps the old path. MoveTo throws if the target name already exists.
        source.MoveTo(target.FullName)
        Return target
    End Function
    ''' <summary>
    ''' Copia un fichero dentro del destino indicado
    ''' </summary>
    <Extension> Public Function CopyToDirectory(fichero As FileInfo, carpeta As DirectoryInfo) As FileInfo
        Return fichero.CopyToFile(carpeta.Combine(fichero.Name))
    End Function
    ''' <summary>
    ''' Guarda un fichero con el contenido facilitado
    ''' </summary>
    ''' <param name="FileInfo"></param>
    ''' <param name="texto"></param>
    ''' <remarks></remarks>
    <Extension> Public Sub GuardarFicheroDeTexto(FileInfo As FileInfo, texto As String)
        ' The held lock stream denies writers, including this process, so the file is unlocked,
        ' written and locked again in that order; writing first would fail while the lock is held.
        If FileInfo.IsLockedBySydadex Then
            FileInfo.Unlockfile
            FileInfo.WriteText(texto)
            FileInfo.LockFile
        Else
            FileInfo.WriteText(texto)
        End If
    End Sub
    ''' <summary>
    ''' Guarda un archivo de texto capturando las excepciones
    ''' </summary>
    ''' <param name="file"></param>
    ''' <param name="content"></param>
    <Extension> Public Sub TryWriteText(file As FileInfo, content As String)
        [Try](Sub() file.WriteText(content))
    End Sub

    ''' <summary>
    ''' Guarda un fichero capturando las excepciones
    ''' </summary>
    ''' <param name="FileInfo"></param>
    ''' <param name="texto"></param>
    <Extension> Public Sub TryGuardarFicheroDeTexto(FileInfo As FileInfo, texto As String)
        Try
            FileInfo.GuardarFicheroDeTexto(texto)
        Catch ex As Exception
            ex.Box
        Finally
            ' Refreshed whether or not the write succeeded, so Exists and Length are current
            ' either way.
            FileInfo.Refresh()
        End Try
    End Sub
#Region "Abre"

    ''' <summary>
    ''' Abre un archivo o URL con el programa por defecto
    ''' </summary>
    <Extension> Public Sub ProcessStart(path As String)
        Try
            Dim uri As Uri = path.TryToAbsoluteUri
            Dim f As FileInfo = path.TryToFileInfo

            ' An absolute URI is tried before a file path. A path that is neither is handed to the
            ' shell as is. Any failure shows the path only; the exception details are dropped.
            If uri IsNot Nothing AndAlso uri.IsAbsolute Then
                uri.Start
            ElseIf f IsNot Nothing Then
                f.Start
            Else
                Process.Start(path)
            End If
        Catch ex As Exception
            UserInteraction.Box(String.Format(Language.Literals.CouldNotAccessToRouteParameterBetweenQuotes, path))
        End Try
    End Sub


    ''' <summary>
    ''' Descarga el contenido del enlace y lo abre con el programa predeterminado
    ''' </summary>
    ''' <param name="uri"></param>
    <Extension> Public Sub Start(uri As Uri)
        Try
            ' When the URI maps to a location, its content is downloaded to a temporary file and
            ' opened from there; otherwise the URI string goes to the shell.
            If uri.ToLocation IsNot Nothing Then
                uri.DownloadInTempDirectory.Start
            Else
                Process.Start(uri.ToString)
            End If
        Catch ex As Exception
            Language.Literals.UnexpectedError.Box(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Abre el fichero con sus parámetros adicionales
    ''' </summary>
    ''' <param name="fileInfo"></param>
    ''' <param name="arguments"></param>
    <Extension> Public Sub Start(fileInfo As FileInfo, arguments As String)
        Process.Start(fileInfo.FullName, arguments)
    End Sub
    ''' <summary>
    ''' Abre el fichero en una ventana de comandos
    ''' </summary>
    ''' <param name="fileInfo"></param>
    ''' <remarks></remarks>
    <Extension> Public Sub CmdStart(fileInfo As FileInfo)
        Try
            ' /c closes the window after the command finishes. Quoting keeps a path with spaces as
            ' one argument.
            Process.Start("cmd.exe", "/c " & fileInfo.FullName.EntrecomillaDoble)
        Catch ex As Exception
            Language.Literals.UnexpectedError.Box(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Abre un archivo con el programa predeterminado dispuesto para ello
    ''' </summary>
    ''' <param name="fileInfo"></param>
    <Extension> Public Sub Start(fileInfo As FileInfo)
        Try
            Process.Start(fileInfo.FullName)
        Catch ex As Exception
            Language.Literals.UnexpectedError.Box(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Intenta determinar el punto de entrada del archivo y lo abre
    ''' </summary>
    ''' <param name="fileLocation"></param>
    <Extension> Public Sub Start(fileLocation As IFileLocation)
        fileLocation.Localizator.ProcessStart
    End Sub
#End Region

#Region "Escribe"
    ''' <summary>
    ''' Escribe un stream en un archivo
    ''' </summary>
    ''' <param name="file"></param>
    ''' <param name="stream"></param>
    <Extension>
    Public Sub WriteBinaryStream(file As FileInfo, stream As Stream)
        ' Reads stream.Length bytes from the current position, so the stream must be seekable. The
        ' length is cast to Integer, so a stream of 2 GB or more overflows. Disposing the reader
        ' also closes the given stream.
        Using binaryReader = New BinaryReader(stream)
            file.WriteBytes(binaryReader.ReadBytes(CInt(stream.Length)))
        End Using
    End Sub

    ''' <summary>
    ''' Guarda un archivo binario
    ''' </summary>
    ''' <param name="file"></param>
    ''' <param name="bytes"></param>
    ''' <remarks></remarks>
    <Extension> Public Sub WriteBytes(file As FileInfo, bytes As Byte())
        ' Same unlock, write, relock order as for text, because the lock stream blocks the write.
        If file.IsLockedBySydadex Then
            file.Unlockfile
            file.WriteAllBytes(bytes)
            file.LockFile
        Else
            file.WriteAllBytes(bytes)
        End If
        file.Refresh()
    End Sub
#End Region

#Region "Bloquear"

    ''' <summary>
    ''' Bloquea el fichero para que no pueda ser escrito por parte de otros procesos
    ''' </summary>
    ''' <param name="f"></param>
    ''' <remarks></remarks>
    <Extension> Public Sub LockFile(f As FileInfo)
        If Not f.IsLockedBySydadex Then
            ' FileMode.Open requires the file to exist, so locking a missing file throws. A path
            ' already in the dictionary is left alone, so its stream is not opened twice.
            LockedFiles.Add(f.FullName, New FileStream(f.FullName, FileMode.Open, FileAccess.Read, FileShare.Read))
        End If
    End Sub
    ''' <summary>
    ''' Indica si está bloqueado por Sydadex
    ''' </summary>
    ''' <param name="f"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension> Public Function IsLockedBySydadex(f As FileInfo) As Boolean
        Return LockedFiles.ContainsKey(f.FullName)
    End Function

    ''' <summary>
    ''' Desbloquea el fichero
    ''' </summary>
    ''' <param name="f"></param>
    ''' <remarks></remarks>
    <Extension> Public Sub UnLockFile(f As FileInfo)
        Dim fs As FileStream = LockedFiles.GetIfExists(f.FullName, Nothing)
        If fs IsNot Nothing Then
            ' The stream is closed before the entry is removed, so the handle is released even if
            ' removal fails. A path that was never locked does nothing.
            fs.Close()
            LockedFiles.TryRemove(f.FullName, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Comprobamos si el archivo no se está usando ya por otro proceso
    ''' </summary>
    ''' <param name="file"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension> Public Function IsFileLockedToWrite(file As FileInfo) As Boolean
        If file.ExistsNow Then
            Dim stream As FileStream = Nothing
            Try
                ' An exclusive read-write open fails with an IOException while any other handle is
                ' open, including this module's own lock, so that also reports true. A missing
                ' file returns false. Exceptions other than IOException propagate.
                stream = file.Open(FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            Catch ioex As IOException
                Return True
            Finally
                If stream IsNot Nothing Then stream.Close()
            End Try
        End If
        Return False
    End Function
#End Region

    ''' <summary>
    ''' Busca un nombre de archivo disponible
    ''' </summary>
    ''' <param name="referencia"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension> Public Function BuscarNombreFicheroDisponible(referencia As FileInfo) As FileInfo
        ' Refreshed so a stale Exists cannot hand back a name that is now taken.
        referencia.Refresh()
        If Not referencia.Exists Then
            Return referencia
        Else
            Return referencia.Directory.FindAvailableFileName(referencia.NameWithoutExtension, referencia.Extension)
        End If
    End Function


#Region "Identificación"
    ''' <summary>
    ''' Devuelve true si el tipo de archivo es un archivo zip
    ''' </summary>
    ''' <param name="fi"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension> Public Function IsZip(fi As FileInfo) As Boolean
        Return fi.FileExtension = FileExtensions.zip
    End Function
    ''' <summary>
    ''' Devuelve true si el tipo de archivo es un archivo html
    ''' </summary>
    ''' <param name="fi"></param>
    ''' <returns></returns>
    <Extension> Public Function IsHtml(fi As FileInfo) As Boolean
        Return fi.FileExtension = FileExtensions.html
    End Function
    ''' <summary>
    ''' Indica si es un xml de catálogo cxml
    ''' </summary>
    ''' <param name="fi"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension> Public Function IsCXML(fi As FileInfo) As Boolean
        ' A null file compares Nothing to ".CXML", which is False.
        Return fi?.Extension.ToUpperInvariant = ".CXML"
    End Function
    ''' <summary>
    ''' Indica si es un fichero de configuración
    ''' </summary>
    ''' <param name="fi"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension> Public Function EsConfig(fi As FileInfo) As Boolean
        Return fi?.Extension.ToUpperInvariant = ".CONFIG"
    End Function
    ''' <summary>
    ''' Indica si es un fichero de sql
    ''' </summary>
    ''' <param name="fi"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension> Public Function EsSql(fi As FileInfo) As Boolean
        If fi Is Nothing Then Return False
        Return fi.Extension.ToUpperInvariant = ".SQL"
    End Function
    ''' <summary>
    ''' Indica si es un archivo de texto plano
    ''' </summary>
    ''' <param name="fi"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension> Public Function IsPlainText(fi As FileInfo) As String
        Return {".CSS", ".JS", ".TXT", ".CSV"}.Contains(fi.Extension.ToUpperInvariant)
    End Function

#End Region


    ''' <summary>
    ''' Obtiene el contenido de un archivo para enviarlo a través de http, aplicando el mimetype adecuado
    ''' </summary>
    ''' <param name="file"></param>
    ''' <returns></returns>
    <Extension> Public Function ToHttpContent(file As FileInfo) As Net.Http.HttpContent

        Dim resultado As Net.Http.HttpContent
        If file.IsPlainText Then
            ' The YAML header is stripped before serving, and the text is stored per file in
            ' DicHttpContent.
            Dim texto = DicHttpContent.GetOrAdd(file, Function() file.ReadAllText.RemoveYamlHeader)
            resultado = New Net.Http.StringContent(texto)
            resultado.SetContentType(file)
        Else
            Dim bytes = file.ReadAllBytes
            resultado = New Net.Http.StreamContent(New MemoryStream(bytes))
        End If
        resultado.SetContentType(file)
        Return resultado
    End Function
    ''' <summary>
    ''' Genera una respuesta http a partir de un archivo binario
    ''' </summary>
    ''' <param name="bytes"></param>
    ''' <param name="Mime">Mimetype del archivo</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension> Public Function ToHttpResponse(bytes() As Byte, mime As MimeType) As Net.Http.HttpResponseMessage
        ' Null bytes produce a 404 instead of an empty successful response.
        If bytes IsNot Nothing Then
            Dim content = New Net.Http.StreamContent(New MemoryStream(bytes))
            content.SetContentType(mime)
            Return New Net.Http.HttpResponseMessage With {.Content = content}
        Else
            Return Net.HttpStatusCode.NotFound.ToHttpResponseMessage
        End If

    End Function
    ''' <summary>
    ''' Obtiene el contenido de un archivo para enviarlo a través de http, aplicando el mimetype adecuado
    ''' </summary>
    ''' <param name="fi"></param>
    ''' <returns></returns>
    <Extension> Public Function ToHttpResponse(fi As FileInfo) As Net.Http.HttpResponseMessage
        If fi.Exists Then
            Return New Net.Http.HttpResponseMessage With {
                .Content = fi.ToHttpContent
            }
        Else
            Return Net.HttpStatusCode.NotFound.ToHttpResponseMessage
        End If
    End Function
    ''' <summary>
    ''' Comprueba si dos ficheros son iguales
    ''' </summary>
    ''' <param name="f1"></param>
    ''' <param name="f2"></param>
    ''' <returns></returns>
    <Extension> Public Function IsSameFile(f1 As FileInfo, f2 As FileInfo) As Boolean
        ' Two nulls count as the same file; one null does not.
        If f1 Is Nothing And f2 Is Nothing Then Return True
        If f1 Is Nothing Or f2 Is Nothing Then Return False
        Return f1.FullName.EsIgualA(f2.FullName)
    End Function

    ''' <summary>
    ''' A null file maps to Unknown rather than throwing.
    ''' </summary>
    <Extension> Public Function FileExtension(fi As FileInfo) As FileExtensions
        If fi IsNot Nothing Then
            Return fi.Extension.ToFileExtension
        Else
            Return FileExtensions.Unknown
        End If
    End Function


    ''' <summary>
    ''' Crea el archivo si no existe
    ''' </summary>
    ''' <param name="fi"></param>
    ''' <param name="content"></param>
    <Extension> Public Sub CreateIfNotExists(fi As FileInfo, content As String)
        ' An existing file is never overwritten, whatever its content.
        If Not fi.Exists Then
            fi.Directory.CreateIfNotExists
            fi.WriteText(content)
        End If
    End Sub
    ''' <summary>
    ''' Crea un archivo a partir del contenido, aplicando las sustituciones indicadas
    ''' </summary>
    ''' <param name="fi"></param>
    ''' <param name="content"></param>
    ''' <param name="sustituciones">Sustituciones a aplicar en el contenido</param>
    ''' <remarks></remarks>
    <Extension> Public Sub CreateIfNotExists(fi As FileInfo, content As String, sustituciones As IEnumerable(Of Replacement))
        If Not fi.Exists Then
            ' Replacements apply in sequence, and later ones see earlier results: "A"→"B" then
            ' "B"→"C" turns "A" into "C".
            For Each Sustitucion In sustituciones
                content = content.Replace(Sustitucion.Key, Sustitucion.Value)
            Next
            fi.WriteText(content)
        End If
    End Sub

#Region "Cml"

    ''' <summary>
    ''' Obtiene el guid de una ficha cml
    ''' </summary>
    ''' <param name="fi"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension> Public Function SydadexDeserializeGuid(fi As FileInfo) As String
        Return fi.ReadProperty(Of String)("Guid")
    End Function
    ''' <summary>
    ''' Intenta obtener el guid de una ficha cml
    ''' </summary>
    ''' <param name="fi"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension> Public Function TrySydadexDeserializeGuid(fi As FileInfo) As String
        Return fi.TryReadProperty(Of String)("Guid")
    End Function

    ''' <summary>
    ''' Indica si es sydadex xml
    ''' </summary>
    ''' <param name="fi"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension> Public Function IsSydadexXml(fi As FileInfo) As Boolean
        Return fi.FileExtension = FileExtensions.cxml
    End Function

#End Region
    ''' <summary>
    ''' Indica si el archivo existe y no es nulo
    ''' </summary>
    ''' <param name="fi"></param>
    ''' <returns></returns>
    <Extension> Public Function IsNotNullAndExists(fi As FileInfo) As Boolean
        ' Short-circuits so a null file returns False instead of throwing.
        Return fi IsNot Nothing AndAlso fi.ExistsNow
    End Function
    ''' <summary>
    ''' Ejecuta un programa pasándole como primer parámetro el archivo en el motor facilitado
    ''' </summary>
    ''' <param name="program"></param>
    ''' <param name="param"></param>
    ''' <param name="engine"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension> Public Function Start(program As FileInfo, param As FileInfo, engine As EngineContext) As String
        ' Quoted so a path with spaces reaches the program as a single argument.
        Return program.Start({param.FullName.EntrecomillaDoble}, engine)
    End Function
    ''' <summary>
    ''' Ejecuta el programa pasándole primero el archivo indicado y después el resto de parámetros facilitados
    ''' </summary>
    ''' <param name="program"></param>
    ''' <param name="param"></param>
    ''' <param name="args"></param>
    ''' <param name="engine"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension> Public Function Start(program As FileInfo, param As FileInfo, args As IEnumerable(Of String), engine As EngineContext) As String
        Dim Parametros = {param.FullName.EntrecomillaDoble}.Concat(args)
        Return program.Start(Parametros, engine)
    End Function
    ''' <summary>
    ''' Ejecuta un archivo pasándole los parámetros indicados en el motor facilitado
    ''' </summary>
    ''' <param name="executable"></param>
    ''' <param name="params"></param>
    ''' <param name="engine"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension> Public Function Start(executable As FileInfo, params As IEnumerable(Of String), engine As EngineContext) As String
        Dim action As New StartExecutableAction(executable, params)
        Return action.Get(engine)
    End Function
    <Extension> Public Function Start(executable As FileInfo, param As String, engine As EngineContext) As String
        Return executable.Start({param}, engine)
    End Function
    <Extension> Public Function ToStream(file As FileInfo) As Stream

        ' Files under 10 are copied into memory and the file handle is released at once. Larger
        ' files return an open FileStream that the caller must dispose.
        If file.Mb < 10 Then
            Dim stream As New MemoryStream
            Using buffer As New FileStream(file.FullName, FileMode.Open, FileAccess.Read)
                buffer.CopyTo(stream)
            End Using
            stream.Position = 0
            Return stream
        Else
            Return New FileStream(file.FullName, FileMode.Open, FileAccess.Read)
        End If

    End Function

    <Extension> Public Sub VerifyExistence(file As FileInfo)
        Dim resultado As Boolean
        Try
            resultado = file.ExistsNow
        Catch ex As Exception
            ' Probe failures and plain absence both surface as FileNotFoundException, with
            ' different messages, so callers catch a single type.
            Throw New FileNotFoundException(Language.Literals.FileNotFoundOrNotAccessibleExceptionMessage & " " & file.FullName)
        End Try
        If Not resultado Then Throw New FileNotFoundException(Language.Literals.FileNotExistsColon & " " & file.FullName)
    End Sub

    <Extension> Public Sub VerifyExistence(dir As DirectoryInfo)
        Dim resultado As Boolean
        Try
            resultado = dir.ExistsNow
        Catch ex As Exception
            ' The directory check also throws FileNotFoundException, matching the file overload.
            Throw New FileNotFoundException(Language.Literals.DirectoryNotFoundOrNotAccessibleExceptionMessage & " " & dir.FullName)
        End Try
        If Not resultado Then Throw New FileNotFoundException(Language.Literals.DirectoryNotFoundExceptionMessage & " " & dir.FullName)
    End Sub

    <Extension>
    Public Sub TryDelete(file As FileInfo)
        Try
            file.Delete
        Catch ex As Exception
        End Try
    End Sub

    <Extension>
    Public Function IsFileInfo(filename As String) As Boolean
        Return filename.TryToFileInfo IsNot Nothing
    End Function

    <Extension>
    Public Function SetExtension(file As FileInfo, extension As FileExtensions) As FileInfo
        Return (file.Directory.Combine(file.NameWithoutExtension & extension.DefaultExtension))
    End Function

    <Extension>
    Public Function ToEngineAction(File As FileInfo) As EngineAction
        Dim Context = File.EngineContext
        ' Replacements are applied to the raw text before deserializing, so placeholders may sit
        ' anywhere in the XML.
        Return Sydadex.Sql.ExtensionesDeString.SydadexDeserialize(Of EngineAction)(File.ReadAllText.ApplyReplacements(Context))
    End Function

    <Extension>
    Public Function IsEngineAction(Of T As EngineAction)(File As FileInfo) As Boolean
        Return File.TrySydadexDeserialize(Of T) IsNot Nothing
    End Function

    <Extension>
    Public Function TryReadXmlDocument(fi As FileInfo) As XDocument
        Return [Try](Function() XDocument.Load(fi.FullName), Nothing)
    End Function

    <Extension>
    Public Function ReadXmlDocument(fi As FileInfo) As XDocument
        Return XDocument.Load(fi.FullName)
    End Function

    <Extension>
    Public Function InferDataset(fi As FileInfo, schema As FileInfo) As DataSet
        ' A null schema file gives a null stream, so inference runs without a schema.
        Return fi.InferDataset(schema?.ReadAllText.ToStream)
    End Function


    <Extension>
    Public Function InferDataset(fi As FileInfo, Optional schemaStream As Stream = Nothing) As DataSet
        ' The file stream is disposed once inference returns; the DataSet no longer depends on it.
        Using stream = fi.ToStream
            Return stream.InferDataset(schemaStream)
        End Using
    End Function
    <Extension>
    Public Function InferShema(fi As FileInfo) As XDocument
        Dim ds As DataSet = fi.InferDataset
        Dim msStream = New MemoryStream()
        ds.WriteXmlSchema(msStream)
        Return msStream.ReadString.ToXml
    End Function
    <Extension>
    Public Function CreateEmptyDatasetFromSchema(schemaFile As FileInfo) As DataSet
        Dim result As New DataSet
        result.ReadXmlSchema(schemaFile.ReadAllText.ToStream)
        Return result
    End Function

    <Extension>
    Public Sub Execute(fi As FileInfo, engine As EngineContext)
        ExtensionesDeEngineActions.Execute(New ExecuteCodeAction(fi), engine)
    End Sub

    <Extension>
    Public Function ParseXml(fi As FileInfo) As XDocument
        Return XDocument.Parse(fi.ReadAllText)
    End Function

    ''' <summary>
    ''' Copia un archivo sobreescribiendo el existente
    ''' </summary>
    <Extension>
    Public Sub CopyOverwrittingTo(source As FileInfo, destino As FileInfo)
        ' The source is checked before the destination is deleted, so a missing source never costs
        ' the existing destination.
        If Not source.ExistsNow Then Throw New FileNotFoundException(source.FullName)
        destino.DeleteIfExists
        source.CopyTo(destino)
    End Sub


    <Extension>
    Public Sub CopyTo(source As FileInfo, destino As FileInfo)
        destino.Directory.CreateIfNotExists
        ' File.Copy without overwrite throws if the destination exists; callers that replace files
        ' delete it first.
        File.Copy(source.FullName, destino.FullName)
    End Sub

    <Extension>
    Public Function EntrecomillaDoble(file As FileSystemInfo) As String
        Return file.ToString.EntrecomillaDoble
    End Function

    Public Function IsObsolete(file As FileInfo) As Boolean
        ' Missing, unsigned or future-dated files are always obsolete. Otherwise a file is
        ' obsolete only when modified before midnight two months ago. Because Today is midnight, a
        ' file modified on that threshold day at any hour is not obsolete.
        If file.Exists AndAlso file.IsSqlSigned AndAlso file.ModificationDate <= Date.Now Then
            Return file.ModificationDate < Date.Today.AddMonths(-2)
        End If
        Return True
    End Function

    <Extension>
    Public Function ReadSydadexXml(Of T)(fi As FileInfo) As T
        Try
            Return fi.ReadSydadexXml.CreateInstance(Of T)(fi.Directory.ToGenericPathString)
        Catch ex As Exception
            ' The file path is added to the message and the original error is kept as the inner
            ' exception.
            Throw New SydadexException(String.Format(Language.Literals.ErrorInFileParameter, fi.FullName), ex)
        End Try
    End Function

    <Extension>
    Public Function TryReadSydadexXml(Of T)(fi As FileInfo) As T
        Return [Try](Function() fi.ReadSydadexXml(Of T), Nothing)
    End Function

    ''' <summary>
    ''' Ensures that the provided object is an the html extension, adding if it is necessary
    ''' </summary>
    <Extension>
    Public Function EnsureHtmlExtension(file As FileInfo) As FileInfo
        Dim resultado As FileInfo
        If file Is Nothing Then Return Nothing
        If file.FileExtension = FileExtensions.html Then Return file

        resultado = file.Directory.Combine(file.Name, FileExtensions.html)
        Return resultado
    End Function

    <Extension>
    Public Function GetRoute(fi As FileInfo) As RouteFile
        ' Resolution order: an explicit Route in the header wins and the handler is set to this
        ' file. Otherwise markdown or cxml files are auto-routed only when the site settings
        ' enable it. Anything else yields Nothing. The result is stored per file.
        Return FastReader.GetOrAdd(fi, Function() As RouteFile
                                           Dim RouteFileResult = fi.TrySydadexXmlHeader(Of RouteFile)
                                           Dim config = fi.WebDirectory.ReadObject(Of SiteBindingProperties)

                                           If RouteFileResult?.Route IsNot Nothing Then
                                               RouteFileResult.Handler = fi
                                               Return RouteFileResult
                                           ElseIf fi.IsMarkdown AndAlso config?.RouteMarkdownFiles Then
                                               If RouteFileResult Is Nothing Then RouteFileResult = New RouteFile
                                               RouteFileResult.AutoRoute(fi)
                                               Return RouteFileResult
                                           ElseIf fi.IsSydadexXml AndAlso config?.RouteSydadexXmlFiles Then
                                               If RouteFileResult Is Nothing Then RouteFileResult = New RouteFile
                                               RouteFileResult.AutoRoute(fi)
                                               Return RouteFileResult
                                           End If

                                           Return Nothing
                                       End Function)
    End Function

    <Extension>
    Public Function ReadContentWithoutYaml(file As FileInfo) As String
        ' Whitespace is trimmed after the header is removed, and the result is stored per file.
        Return DicReadContentWithoutYaml.GetOrAdd(file, Function() file.RemoveYamlHeader(Nothing).TrimAllWhitespace)
    End Function

    <Extension>
    Public Function CopyTo(source As FileInfo, destination As DirectoryInfo) As FileInfo
        If Not destination.ExistsNow Then destination.Create()
        Dim target = destination.Combine(source.Name)
        ' A file of the same name in the folder is replaced.
        target.DeleteIfExists
        source.CopyTo(target)
        Return target
    End Function

    <Extension>
    Public Function ToFileLocation(file As FileInfo) As FileLocation
        If file Is Nothing Then Return Nothing
        Return New FileLocation(file)
    End Function

    <Extension>
    Public Sub CopyTo(fi As FileInfo, location As IFileLocation)
        ' Reads the whole file into memory before writing it to the location.
        location.WriteBytes(fi.ReadAllBytes)
    End Sub

    <Extension>
    Public Function TrySydadexDeserializeSigned(Of T)(file As FileInfo) As T
        ' Missing or unsigned files return Nothing without attempting deserialization.
        If file.ExistsNow AndAlso file.IsSqlSigned Then
            Return file.TrySydadexDeserialize(Of T)
        End If
        Return Nothing
    End Function

    <Extension>
    Public Sub UnzipToDirectory(zipfile As FileInfo, target As DirectoryInfo)
        ' Throws if any entry would overwrite a file that already exists in the target.
        System.IO.Compression.ZipFile.ExtractToDirectory(zipfile.FullName, target.FullName)
    End Sub

    ''' <summary>
    ''' Set the value to de property, creating if it is not exists
    ''' </summary>
    <Extension>
    Public Sub SetValue(Of T)(file As FileInfo, value As T, <CallerMemberName> Optional propertyName As String = Nothing)
        ' The file is created first so the header property has somewhere to be written.
        file.CreateIfNotExists()
        file.WriteHeaderProperty(propertyName, value)
    End Sub


    <Extension>
    Public Function GetValue(Of T)(file As FileInfo, Optional defaultValue As T = Nothing, <CallerMemberName> Optional propertyName As String = Nothing) As Object
        ' The header value falls back to defaultValue. For enumerable types a new instance of T is
        ' created when both are absent, so callers get an empty collection instead of Nothing.
        Dim resultado = file.TryReadHeaderProperty(Of T)(propertyName).IfIsNull(defaultValue)
        If resultado Is Nothing AndAlso GetType(T).IsEnumerableType Then
            resultado = CType(GetType(T).Create(Nothing), T)
        End If
        Return resultado
    End Function

    <Extension>
    Public Sub WriteTextWithoutBOM(file As FileInfo, text As String)
        ' WriteAllText without an encoding writes UTF-8 without a byte order mark.
        System.IO.File.WriteAllText(file.FullName, text)
    End Sub

    ''' <summary>
    ''' Add a new line to the file
    ''' </summary>
    <Extension>
    Public Sub AppendLine(file As FileInfo, newLine As String)
        ' Rewrites the whole file. The old content is followed by a line break, then the new line
        ' with no trailing break: "a" plus "b" gives "a", a line break, "b". A missing file gets
        ' only the new line.
        Dim sb As New StringBuilder
        If file.Exists Then
            sb.AppendLine(file.ReadAllText)
        End If
        sb.Append(newLine)
        file.WriteText(sb.ToString)
    End Sub

    <Extension>
    Public Function ChangeExtension(fi As FileInfo, ext As String) As FileInfo
        ' The extension must include its leading dot: ".txt" on "report.csv" gives "report.txt".
        If Not ext.StartsWith(".") Then Throw New NotImplementedException
        Return fi.Directory.Combine(fi.NameWithoutExtension & ext)
    End Function


    <Extension>
    Public Function NiceMarkdownTransform(md As FileInfo) As XDocument
        Return md.ReadContentWithoutYaml.NiceMarkdownTransform
    End Function

    ''' <summary>
    ''' Combina dos listas de archivos sin repetir rutas, dando prioridad a las principales
    ''' </summary>
    <Extension>
    Public Iterator Function CombineList(principales As IEnumerable(Of FileInfo), secundarias As IEnumerable(Of FileInfo)) As IEnumerable(Of FileInfo)
        ' Earlier entries win: primaries come before secondaries, and a repeated path is yielded
        ' only once, even within one list. Null lists are skipped. Nothing runs until the result
        ' is enumerated.
        Dim vistos As New StringList
        For Each lista In {principales, secundarias}
            If lista IsNot Nothing Then
                For Each fi In lista
                    If Not vistos.Contains(fi.FullName) Then
                        vistos.Add(fi.FullName)
                        Yield fi
                    End If
                Next
            End If
        Next
    End Function

End Module
