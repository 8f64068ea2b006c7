' Directory helpers that clear a folder while keeping hidden entries, recognise template, site and
' section folders by marker files, list files with MD5 hashes, watch a tree, create git
' repositories with LibGit2Sharp and copy resource folders. AllVisiblefiles walks a tree depth
' first and skips hidden files, and it skips hidden folders together with everything below them.
Imports System.Runtime.CompilerServices
Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql
Imports LibGit2Sharp

Public Module ExtensionesDeDirectoryInfo

    <Extension>
    Public Sub DeleteVisibleFilesAndDirectories(dir As DirectoryInfo)

        ' A missing folder is left alone and no error is raised.
        If Not dir.ExistsNow() Then Exit Sub
        For Each file In dir.GetFiles()
            If Not file.Hidden Then file.Delete()
        Next
        ' Visible subfolders are deleted recursively, including any hidden items inside them; a
        ' failure is rethrown as SydadexException naming the folder.
        For Each d In dir.GetDirectories()
            If Not d.Hidden Then
                Try
                    d.Delete(True)
                Catch ex As Exception
                    Throw New SydadexException(
                        String.Format(Language.Literals.CouldNotDeleteTheFolderParameterBetweenQuotes, d.FullName),
                        ex)
                End Try
            End If
        Next

    End Sub

    ''' <summary>
    ''' Determina si el directorio es un template.
    ''' </summary>
    ''' <param name="dir">Directorio a revisar</param>
    <Extension>
    Public Function IsTemplate(dir As DirectoryInfo) As Boolean
        ' Each folder kind is marked by a file with that name directly inside the folder.
        Dim configFile = dir.Combine("sydadex.template")
        Return configFile.Exists
    End Function

    <Extension>
    Public Function IsSite(dir As DirectoryInfo) As Boolean
        If dir Is Nothing Then Return False
        Dim site = dir.Combine("sydadex.site")
        Return site.Exists
    End Function

    <Extension>
    Public Function IsInsideSite(dir As DirectoryInfo) As Boolean
        If dir Is Nothing Then Return False
        Dim site = dir.FindOut("sydadex.site")
        Return site IsNot Nothing
    End Function

    <Extension>
    Public Function IsSection(dir As DirectoryInfo) As Boolean
        Dim sitio = dir.Combine("sydadex.section")
        Return sitio.Exists
    End Function

    <Extension>
    Public Function AllFilesListed(dir As DirectoryInfo) As String

        Dim txt As New Text.StringBuilder
        ' Sorting by full path makes the output order independent of the order in which the file
        ' system lists files.
        Dim files = dir.AllVisiblefiles.OrderBy(Function(f) f.FullName).ToList
        For Each f In files
            If f.Extension <> ".stackdump" And
               f.Name <> "Thumbs.db" Then
                ' Each line holds the relative path, " --- " and the file's MD5 hash; .stackdump
                ' files and Thumbs.db are left out.
                txt.AppendLine(dir.RutaRelativa(f) & " --- " & f.Md5Hash)
            End If
        Next

        Return txt.ToString

    End Function

    <Extension>
    Public Function CreateWatcher(dir As DirectoryInfo) As System.IO.FileSystemWatcher

        ' The watcher is already raising events when it is returned and reports only last-write
        ' changes across the whole tree; the caller owns it and must dispose it.
        Return New System.IO.FileSystemWatcher With {
            .Path = dir.FullName,
            .NotifyFilter =
                IO.NotifyFilters.LastWrite,
            .Filter = "*",
            .IncludeSubdirectories = True,
            .EnableRaisingEvents = True
            }

    End Function

    <Extension>
    Public Function GitDirectory([file] As FileInfo) As GitDirectory

        Return [file].Directory.GitDirectory

    End Function

    ''' <summary>
    ''' True when the folder is the working folder of a git repository.
    ''' </summary>
    <Extension>
    Public Function IsGitDirectory(dir As DirectoryInfo) As Boolean
        Return Repository.IsValid(dir.FullName)
    End Function

    <Extension>
    Public Function CreateGitDirectory(dir As DirectoryInfo) As GitDirectory

        ' Initialising a folder that is already a repository is refused, not repeated.
        If dir.IsGitDirectory Then
            Throw New SydadexException(String.Format(Language.Literals.ThisFolderAlreadyGitRepositoryParameterBetweenParentheses, dir.FullName))
        End If

        Repository.Init(dir.ToString)
        Return dir

    End Function

    ''' <summary>
    ''' Copia los archivos a una carpeta con el mismo nombre del recurso presente en el yaml de encabezado del primer archivo.
    ''' </summary>
    <Extension>
    Public Sub CopyResourcesDirectoryTo(source As DirectoryInfo, target As DirectoryInfo)

        If Not source.IsResourcesDirectory Then
            Throw New SydadexException($"El parámetro [{ source.FullName }] no es una carpeta de recursos")
        End If

        Dim configFile = source.ConfigFile
        ' The target subfolder is named after the first Route entry of the resource's config file;
        ' an empty or missing entry stops the copy before anything is written.
        Dim name = source.ConfigFile.Route.FirstOrDefault?.ToString
        If name.IsNullOrEmpty Then
            Throw New SydadexException($"El encabezado yaml del recurso ({ configFile.FullName }) no es correcto]")
        End If

        ' The subfolder is created under target first, and then the whole source folder is copied
        ' into it, overwriting files that have the same name.
        Dim via = target.CombineDirectory(name)
        via.CreateIfNotExists
        source.CopyOverwrittingTo(via)

    End Sub

    ''' <summary>
    ''' Copia los archivos de esta carpeta a la carpeta destino, sobrescribiendo los existentes
    ''' </summary>
    <Extension>
    Public Sub CopyOverwrittingTo(dir As DirectoryInfo, target As DirectoryInfo)

        FileIO.FileSystem.CopyDirectory(dir.FullName, target.FullName, overwrite:=True)

    End Sub

    <Extension>
    Public Iterator Function AllVisiblefiles(dir As DirectoryInfo) As IEnumerable(Of FileInfo)

        ' A folder's own files are yielded before those of its subfolders, and lazily, so a caller
        ' that stops early does not walk the rest of the tree.
        For Each f In dir.GetFiles()

            If f.Hidden Then Continue For

            Yield f
        Next

        For Each d In dir.GetDirectories
            If d.Hidden Then Continue For
            For Each e In d.AllVisiblefiles
                Yield e
            Next
        Next

    End Function

End Module
