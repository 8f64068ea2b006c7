Imports System.IO.Compression

Imports System.IO
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql


Public Module ExtensionesDeFileInfo

    <System.Runtime.CompilerServices.Extension()>
    Public Function IsDocument(fi As System.IO.FileInfo) As Boolean
        Select Case fi.FileExtension
            Case FileExtensions.txt, FileExtensions.md
                Return True
            Case FileExtensions.png, FileExtensions.bmp
                Return False
            Case FileExtensions.doc, FileExtensions.pdf
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Returns Nothing for a null file, or when no ancestor folder is a site or template.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function PublicationRelativePath(fi As System.IO.FileInfo) As String
        If fi Is Nothing Then Return Nothing
        Dim d As DirectoryInfo = fi.Directory
        ' Walks up from the file's own folder to the nearest site or template root.
        While d IsNot Nothing AndAlso Not (d.IsSite OrElse d.IsTemplate)
            d = d.Parent
        End While
        ' Backslashes become "/" so the relative path can be used as a web path. A document is
        ' published as its HTML page.
        If d Is Nothing Then Return Nothing
        Dim relative = d.RutaRelativa(fi).Replace("\", "/")
        Return If(fi.IsDocument, IO.Path.ChangeExtension(relative, ".html"), relative)
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function PublicationFile(fi As System.IO.FileInfo, destination As DirectoryInfo) As FileInfo
        Dim relativeFileToSitePath As String = fi.PublicationRelativePath
        ' Nothing or empty means the file lies under no site or template, so there is no
        ' publication file.
        If relativeFileToSitePath.IsNullOrEmpty Then Return Nothing
        Return destination.combine(relativeFileToSitePath)
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function IsSydadexMark(file As FileInfo) As Boolean
        With file
            ' Only the file name is compared with each marker name; the folder the file sits
            ' in plays no part.
            Return {"sydadex.site", "sydadex.template", "sydadex.section", "directory.config"}.Any(Function(m) m.EsEquivalente(.Name))
        End With
    End Function

    ''' <summary>
    ''' Crea el directorio padre si no existe.
    ''' </summary>
    ''' <remarks>Como fi.Subdirectory.Create() ya crea directorios de forma recursiva, la codificaci蚤 de este m俸odo <b><i>puede parecer</i></b> no ser muy 迆til, pero es que ahora ya es obsoleta. El primer FileInfo se cre del objeto DirectoryInfo que almacena la propiedad Directory a partir de las rutas FileInfo. De modo que su DirectoryInfo ya existe (aunque el FileInfo no)</remarks>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub CreateDirectoryIfNeeded(fi As FileInfo)
        If Not fi.Directory.Exists Then fi.directory.create()
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Function IsIdenticalTo(file1 As FileInfo, file2 As FileInfo)
        ' A missing file on either side gives False, so two missing files never count as
        ' identical.
        If Not file1.ExistsNow Or Not file2.ExistsNow Then Return False
        If file1.Length <> file2.Length Then Return False
        ' Both files are read whole into memory before comparing.
        Dim content1 As Byte() = My.Computer.FileSystem.ReadAllBytes(file1.FullName)
        Dim content2 As Byte() = My.Computer.FileSystem.ReadAllBytes(file2.FullName)
        Return content1.SequenceEqual(content2)
    End Function

    ''' <summary>
    ''' Compares only existence, length and LastWriteTime. Contents are not read, so equal size
    ''' and write time count as unchanged even if bytes differ.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function HasBeenModified(file1 As FileInfo, file2 As FileInfo)
        ' A missing file on either side counts as modified, so the copy is made.
        If Not file1.ExistsNow Or Not file2.ExistsNow Then Return True
        If file1.Length <> file2.Length Then Return True
        If Not file1.LastWriteTime.Equals(file2.LastWriteTime) Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Devuelve <b>True</b> si fue copiado y false si no
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function ReplicateTo(file1 As FileInfo, file2 As FileInfo, mode As ReplicationMode) As Boolean
        ' The target folder is created before the mode is tested, so it may appear even when
        ' nothing is copied.
        file2.CreateDirectoryIfNeeded
        ' Any other ReplicationMode value copies nothing and returns False.
        If mode = ReplicationMode.Always Or
            (mode = ReplicationMode.OnlyIfNotExists AndAlso Not file2.ExistsNow) Or
            (mode = ReplicationMode.OnlyIfModified AndAlso file1.HasBeenModified(file2)) Then
            ' Overwrite is required because Always and OnlyIfModified may target an existing
            ' file.
            file1.CopyTo(file2.FullName, True)
            Return True
        Else
            Return False
        End If
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Sub SaveDataset(file As FileInfo, ds As DataSet)
        ' Any older file is deleted first; the archive is then written as a new file.
        file.DeleteIfExists
        file.Directory.CreateIfNotExists
        If file.FileExtension = FileExtensions.zip Then
            Using zip As ZipArchive = file.CreateZipArchive
                ' The entry is named after the zip, e.g. data.zip holds data.xml.
                Dim ef = zip.CreateEntry(file.NameWithoutExtension & ".xml", CompressionLevel.Optimal)

                Dim s = ef.Open()
                ' WriteSchema stores column types and relations so ReadDataset can restore
                ' them.
                ds.WriteXml(s, XmlWriteMode.WriteSchema)
            End Using
        Else
            ds.WriteXml(file.FullName, XmlWriteMode.WriteSchema)
        End If
    End Sub


    ''' <summary>
    ''' Recupera el nombre del directorio que contiene el zip y produce sus contenidos en el directorio indicado
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function UnZipDirectory(zip As FileInfo, out As DirectoryInfo) As DirectoryInfo
        ' The target is out plus the zip name without extension, e.g. site.zip into C:\tmp
        ' gives C:\tmp\site.
        Dim target As DirectoryInfo = out.CombineDirectory(zip.NameWithoutExtension)
        If Not zip.IsDirectoryZipped Then Throw New SydadexException(String.Format(Literals.TheZipNotContainsCompressedFolderParameterBetweenParentheses, zip.FullName))
        ' Refuses an existing target, so earlier output is never mixed with or overwritten by
        ' this extraction.
        If target.Exists Then Throw New SydadexException(String.Format(Literals.TheFolderParameterBetweenQuotesAlreadyExists, target.FullName))
        ' Extracts into out, not target, because the archive's single top folder itself
        ' becomes target.
        unzipInto(zip, out)
        ' The DirectoryInfo was built before the folder existed; Refresh updates its cached
        ' Exists.
        target.Refresh()
        Return target
    End Function

    ''' <summary>
    ''' Recupera el nombre del directorio que contiene el zip, revisa si ya ha sido producido, si no lo hace en un destino por defecto
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function UnZipDirectoryOnce(zip As FileInfo, Optional out As DirectoryInfo = Nothing) As DirectoryInfo
        If out Is Nothing Then out = SydadexDirectories.TempDirectory
        Dim target As DirectoryInfo = out.CombineDirectory(zip.NameWithoutExtension)
        ' An earlier extraction is reused by folder name alone, so a changed zip with the same
        ' name is not extracted again.
        Return If(target.Exists, target, zip.UnZipDirectory(out))
    End Function

    ''' <summary>
    ''' Descomprime el contenido del zip en un archivo
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub UnZipTo(zip As FileInfo, out As FileInfo, engine As EngineContext)
        engine.Execute(New UnzipToAction With {.Source = zip, .Target = out})
    End Sub

    ''' <summary>
    ''' Descomprime el contenido del zip en una carpeta
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub UnZipTo(zip As FileInfo, out As DirectoryInfo, engine As EngineContext)
        engine.Execute(New UnzipToAction With {.Source = zip, .Target = out})
    End Sub

    ''' <summary>
    ''' Recupera el 밡ico archivo del interior de un zip. Si esto no es cierto, se lanza una excepci蚤 de Sydadex
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function UnZipFile(zip As FileInfo) As FileInfo
        ' A fresh temp folder per call keeps files from earlier extractions out of the count.
        Dim d As DirectoryInfo = TempDirectory.CreateTempDirectory
        zip.unzipInto(d)
        ' GetFiles lists only top-level files; a zip holding one file inside a folder fails
        ' this check.
        If d.GetFiles.Count = 1 Then
            Return d.GetFiles.Single
        Else
            Throw New SydadexException(Literals.ZipNotContainsSingleFile)
        End If
    End Function

    ''' <summary>
    ''' Descomprime el archivo indicado en el directorio indicado
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub UnzipInto(file As FileInfo, out As DirectoryInfo)
        out.CreateIfNotExists
        ' ExtractToDirectory throws if a file it would write already exists in out.
        System.IO.Compression.ZipFile.ExtractToDirectory(file.FullName, out.FullName)
    End Sub

    ''' <summary>
    ''' Recupera los binarios .Net un paquete .Nuget desde la carpeta supuestamente est疣dar y los copia en la carpeta indicada
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub UnzipNugetTo(file As FileInfo, out As DirectoryInfo)
        If file.FileExtension <> FileExtensions.nupkg Then Throw New SydadexException(String.Format(Literals.NotANugetPackageParameterBetweenParentheses, file.Name))
        ' The temp folder is created beside the package, not in the system temp folder.
        Dim d As DirectoryInfo = file.Directory.CreateTempDirectory
        Try
            file.unzipInto(d)
            ' Only the lib/net45 assemblies are copied; other target frameworks in the package are
            ' ignored.
            Dim net45 As DirectoryInfo = d.CombineDirectory("lib/net45")
            If Not net45.Exists Then Throw New SydadexException(String.Format(Literals.TheNugetPackageNotHasExpectedContentParameterBetweenParentheses, file.Name))
            net45.CopyOverwrittingTo(out)
        Finally
            d.DeleteIfExists
        End Try
    End Sub

    ''' <summary>
    ''' Comprime el archivo indicado en el archivo indicado
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub ZipTo(file As FileInfo, zip As FileInfo, engine As EngineContext)
        engine.Execute(New ZipToAction With {.Source = file, .Target = zip})
    End Sub


    ''' <summary>
    ''' Recupera un DataSet desde un archivo, sea xml, excel, word o zip. Este 굒timo, si es un archivo de zona, se descomprime para importarlo
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function ReadDataset(file As FileInfo) As DataSet
        If file.FileExtension = FileExtensions.zip Then
            ' The zip must hold exactly one entry, which is read as XML whatever its name.
            Dim xml As FileInfo = TempDirectory.GetTempFile(FileExtensions.xml)
            Try
                ExtractFromZip(xml, file)
                Return xml.ReadDataset
            Finally
                xml.DeleteIfExists
            End Try
        Else
            Using s As Stream = file.ToStream
                Return s.ReadDataset
            End Using
        End If
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Private Function CreateZipArchive(zipFile As FileInfo) As ZipArchive
        Return ZipArchive(zipFile, ZipArchiveMode.Create)
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Sub CreateZipArchive(zipFile As FileInfo, files As IEnumerable(Of FileInfo))
        Using zip As ZipArchive = zipFile.CreateZipArchive
            For Each f As FileInfo In files
                addEntry(zip, f, f.Name)
            Next
        End Using
    End Sub

    Private Sub AddEntry(archive As ZipArchive, file As FileInfo, name As String)
        Dim dstEntry = archive.CreateEntry(name, CompressionLevel.Optimal)

        Using src = file.StreamForReading, dst = dstEntry.Open()
            src.CopyTo(dst)
        End Using
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Sub ExtractFromZip(out As System.IO.FileInfo, zipFile As System.IO.FileInfo)
        Using zip As ZipArchive = zipFile.ReadZipArchive
            ' An empty archive also fails this check, though the message speaks of more than
            ' one file.
            If zip.Entries.Count <> 1 Then Throw New SydadexException(String.Format(Literals.TheCompressedFileParameterBetweenQuotesContainsMoreThanOneFile, zipFile.FullName))
            out.Directory.CreateIfNotExists

            'descomprimir
            Dim entrada = zip.Entries.Single

            Using dst = out.StreamForWriting, src = entrada.Open
                src.CopyTo(dst)
            End Using
        End Using
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Function IsDirectoryZipped(zipFile As FileInfo) As Boolean
        Dim n As String = zipFile.DirectoryZippedName
        Return n IsNot Nothing AndAlso n = zipFile.NameWithoutExtension
    End Function

    ''' <summary>
    ''' Identifica el directorio almacenado en el zip y desvela su nombre
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function DirectoryZippedName(zipFile As FileInfo) As String
        Dim l As New List(Of String)
        Using zip = zipFile.ReadZipArchive
            ' Entry names are read first so the archive is closed before they are analysed.
            l = zip.Entries.Select(Function(e) e.FullName).ToList
        End Using

        ' Keeps the first path segment of each entry, e.g. "site/index.html" and
        ' "site/css/a.css" give "site". An empty zip gives Nothing; a zip holding only "a.txt"
        ' gives "a.txt".
        Dim d As List(Of String) = l.Select(Function(e) e.Split("/").First).Distinct.ToList
        Return If(d.Count = 1, d.Single, Nothing)
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function ReadZipArchive(file As FileInfo) As ZipArchive
        Return ZipArchive(file, ZipArchiveMode.Read)
    End Function

    Private Function ZipArchive(file As FileInfo, mode As ZipArchiveMode) As ZipArchive
        If mode = ZipArchiveMode.Create Then
            Return New ZipArchive(System.IO.File.Create(file.FullName), mode)
        Else
            Return New ZipArchive(System.IO.File.OpenRead(file.FullName), mode)
        End If
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function StreamForReading(File As FileInfo) As Stream
        Return System.IO.File.Open(File.FullName, FileMode.OpenOrCreate, FileAccess.Read, FileShare.Read)
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function StreamForWriting(File As FileInfo) As Stream
        Return System.IO.File.Open(File.FullName, FileMode.Create, FileAccess.Write, FileShare.None)
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function ExcelOdbcConnection(excelFile As FileInfo, Optional driver As String = Nothing) As DatasourceGeneric
        ' The default is the Excel ODBC driver name, which must be installed for the
        ' connection to open.
        driver = driver.OrDefault("{Microsoft Excel Driver (*.xls, *.xlsx, *.xlsm, *.xlsb)}")
        Dim s = $"Driver={driver};Dbq={excelFile.FullName};"
        Return New DatasourceGeneric With {.ConnectionString = s}
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function ReadExcelTable(excelFile As FileInfo, tableName As String, Optional driver As String = Nothing) As DataTable
        Dim ds As DatasourceGeneric = excelFile.ExcelOdbcConnection(driver)

        Dim sql = $"SELECT * FROM {tableName.Encorcheta}"
        Dim dt = ds.ExecuteQuery(sql)

        'eliminate empty rows
        For Each row In (From row2 As DataRow In dt.Rows.Cast(Of Object)
                         Where dt.Columns.ToLista.All(Function(col As DataColumn) row2.IsNull(col))).ToList
            dt.Rows.Remove(row)
        Next

        Return dt
    End Function

    ''' <summary>
    ''' Devuelve cada l顔ea del archivo
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Iterator Function Lines(fi As FileInfo) As IEnumerable(Of String)
        Dim line As String
        ' Lines are produced lazily; the file stays open until the enumeration finishes or is
        ' disposed.
        Using fileReader = New System.IO.StreamReader(fi.FullName)
            line = fileReader.ReadLine
            While line IsNot Nothing
                Yield line
                line = fileReader.ReadLine
            End While
        End Using
    End Function

    ''' <summary>
    ''' Front matter is recognised only when the very first line is exactly "---". Lines up to
    ''' and including the next "---" are skipped, e.g. "---", "title: x", "---", "Hello" yields
    ''' only "Hello". Without a closing mark every remaining line is skipped; a "---" not on the
    ''' first line is yielded normally.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Iterator Function LinesIgnoringYaml(fi As FileInfo) As IEnumerable(Of String)
        Dim firstMark As Boolean = True
        Dim inYaml As Boolean = False
        Dim yamlMark As String = "---"
        For Each l In fi.Lines
            If firstMark And l = yamlMark Then
                inYaml = True
            ElseIf inYaml Then
                If l = yamlMark Then
                    inYaml = False
                End If
            Else
                Yield l
            End If
            firstMark = False
        Next
    End Function

End Module
