' Extension methods on FileInfo that classify and compare files, save and load DataSets as plain
' XML or as a single-entry zip, pack and unpack zip archives and NuGet packages, stream text lines
' and query Excel sheets over ODBC. The zip helpers build on each other: ReadZipArchive and the
' private ZipArchive open the streams, DirectoryZippedName and IsDirectoryZipped inspect entry
' paths, and UnzipInto does the extraction for UnZipDirectory, UnZipFile and UnzipNugetTo.
' SaveDataset and ReadDataset are a matched pair: SaveDataset writes a jsonZip file holding one
' XML entry, and ReadDataset extracts that entry to a temporary .xml file through ExtractFromZip
' and reads it back. UnZipTo and ZipTo only hand the work to an action run by an EngineContext.
Imports System.IO
Imports System.IO.Compression
Imports System.Runtime.CompilerServices
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

Public Module ExtensionesDeFileInfo

#Region "Delete"

    <Extension()>
    Public Function IsDocument(fi As FileInfo) As Boolean
        ' Only txt, jpg and other count as documents; an extension outside every listed case
        ' returns False.
        Select Case fi.FileExtension()

            Case FileExtensions.txt,
            FileExtensions.jpg,
            FileExtensions.other

                Return True

            Case FileExtensions.doc, FileExtensions.pdf

                Throw New NotImplementedException()

            Case Else

                Return False

        End Select
    End Function

    <Extension()>
    Public Function IsSydadexMark(file As FileInfo) As Boolean

        ' The marker names are compared with the full file name, extension included, through
        ' EsEquivalente.
        Dim marks = {"sydadex.site", "sydadex.template", "sydadex.section", "directory.config"}

        Return marks.Any(Function(m) m.EsEquivalente(file.Name))

    End Function

    <Extension()>
    Public Sub CreateDirectoryIfNeeded(fi As FileInfo)
        ' fi.Directory is the parent folder, so afterwards the file itself can be created there.
        If Not fi.Directory.Exists Then
            fi.Directory.Create()
        End If
    End Sub

#End Region

    <Extension()>
    Public Function HasBeenModified(file1 As FileInfo, file2 As FileInfo)
        ' A file counts as modified whenever either side is missing; otherwise a different length
        ' or last-write time is enough, so two files with equal size and timestamp count as
        ' unchanged even if their bytes differ.
        Return If(Not file1.ExistsNow() Or Not file2.ExistsNow(), True,
                  If(file1.Length <> file2.Length, True,
                     If(Not file1.LastWriteTime.Equals(file2.LastWriteTime), True, False)))
    End Function

#Region "dataset"

    <Extension()>
    Public Sub SaveDataset(file As FileInfo, ds As DataSet)

        ' Deleting first matters in the zip branch, because the archive stream comes from
        ' File.OpenWrite, which does not truncate an existing longer file; the folder is created
        ' so either branch can open the file.
        file.DeleteIfExists()
        file.Directory.CreateIfNotExists()

        If file.FileExtension() = FileExtensions.jsonZip Then

            Using zipFile = CreateZipArchive(file)

                ' The single entry is named after the file without its extension plus .xml, and
                ' ReadDataset later relies on the archive holding exactly this one entry.
                Dim entry As ZipArchiveEntry = zipFile.CreateEntry(file.NameWithoutExtension & ".xml", CompressionLevel.Optimal)

                ' The schema is written with the data so column types survive the round trip; the
                ' archive is finalized when the Using block disposes it.
                ds.WriteXml(entry.Open(), XmlWriteMode.WriteSchema)

            End Using

        Else

            ds.WriteXml(file.FullName, XmlWriteMode.WriteSchema)

        End If

    End Sub

#End Region

#Region "Directories"

    <Extension()>
    Public Function UnZipDirectory(zip As FileInfo, [out] As DirectoryInfo) As DirectoryInfo

        ' The expected result is out plus the zip's name without extension, e.g. site.zip
        ' extracted into tmp gives tmp\site.
        Dim folder = [out].CombineDirectory(zip.NameWithoutExtension)

        ' Extracting into out only produces that folder when every entry sits under one top-level
        ' folder named like the zip, so anything else is rejected before writing.
        If Not zip.IsDirectoryZipped() Then
            Throw New SydadexException(
                String.Format(Literals.TheZipNotContainsCompressedFolderParameterBetweenParentheses, zip.FullName))
        End If

        ' Refuses to extract over an existing folder; UnZipDirectoryOnce is the variant that
        ' reuses one.
        If folder.Exists Then
            Throw New SydadexException(
                String.Format(Literals.TheFolderParameterBetweenQuotesAlreadyExists, folder.FullName))
        End If

        zip.UnzipInto([out])

        ' The DirectoryInfo was built before extraction and caches its state, so Refresh is needed
        ' for Exists and other properties to see the new folder.
        folder.Refresh()

        Return folder

    End Function

    <Extension()>
    Public Function UnZipDirectoryOnce(zip As FileInfo, Optional out As DirectoryInfo = Nothing) As DirectoryInfo

        ' Without a target the shared temporary directory is used, so repeated calls for the same
        ' zip name resolve to the same folder.
        If out Is Nothing Then
            out = SydadexDirectories.TempDirectory
        End If

        Dim folder = out.CombineDirectory(zip.NameWithoutExtension)

        ' Extracts only the first time; later calls return the existing folder without comparing
        ' its contents with the zip.
        If Not folder.Exists Then

            Return zip.UnZipDirectory(out)

        Else

            Return folder

        End If

    End Function

    <Extension()>
    Public Sub UnZipTo(zip As FileInfo, [out] As FileInfo, engine As EngineContext)
        engine.Execute(New UnzipToAction With {.Source = zip, .Target = [out]})
    End Sub

    <Extension()>
    Public Sub UnZipTo(zip As FileInfo, [out] As DirectoryInfo, engine As EngineContext)
        engine.Execute(New UnzipToAction With {.Source = zip, .Target = [out]})
    End Sub


#End Region

#Region "Files"

    <Extension()>
    Public Function UnZipFile(zip As FileInfo) As FileInfo

        ' A fresh temporary folder means the only files present are the ones just extracted.
        Dim tempFolder = TempDirectory.CreateTempDirectory()

        zip.UnzipInto(tempFolder)

        ' GetFiles lists only top-level files, so a zip with one file plus subfolders passes,
        ' while zero or several top-level files throw.
        If tempFolder.GetFiles().Count = 1 Then

            Return tempFolder.GetFiles().Single()

        Else

            Throw New SydadexException(Literals.ZipNotContainsSingleFile)

        End If

    End Function

    <Extension()>
    Public Sub UnzipInto(file As FileInfo, out As DirectoryInfo)
        ' ExtractToDirectory throws if a file it extracts already exists in the target.
        out.CreateIfNotExists()
        ZipFile.ExtractToDirectory(file.FullName, out.FullName)
    End Sub

    <Extension()>
    Public Sub ZipTo(file As FileInfo, zip As FileInfo, engine As EngineContext)
        engine.Execute(New ZipToAction With {.Source = file, .Target = zip})
    End Sub

#End Region

    <Extension()>
    Public Function ReadDataset([file] As FileInfo) As DataSet

        ' A jsonZip file is unpacked to a temporary .xml file and read by calling this same
        ' method, where the .xml extension takes the plain branch.
        If file.FileExtension() = FileExtensions.jsonZip Then

            Dim tempFile = TempDirectory.GetTempFile(FileExtensions.xml)

            Try

                tempFile.ExtractFromZip(file)

                Return tempFile.ReadDataset()

            Finally

                ' The temporary file is removed whether reading succeeds or throws.
                tempFile.DeleteIfExists()

            End Try

        Else

            Using stream = file.ToStream()

                Return stream.ReadDataset()

            End Using

        End If

    End Function

    ''' <summary>
    ''' Used by SaveDataset and the public CreateZipArchive; opens the file through the create-mode
    ''' stream.
    ''' </summary>
    Private Function CreateZipArchive(zipFile As FileInfo) As ZipArchive

        Return zipFile.ZipArchive(ZipArchiveMode.Create)

    End Function

    <Extension()>
    Public Sub CreateZipArchive(zipFile As FileInfo, files As IEnumerable(Of FileInfo))

        ' Removed first for the same reason as in SaveDataset: the create-mode stream keeps any
        ' old bytes beyond the new length.
        zipFile.DeleteIfExists()

        Using archive = CreateZipArchive(zipFile)

            For Each file As FileInfo In files

                ' Entries use only the bare file name, so folder structure is flattened and
                ' same-named inputs from different folders give duplicate entry names.
                archive.AddEntry(file, file.Name)

            Next

        End Using

    End Sub

    <Extension()>
    Private Sub AddEntry(archive As ZipArchive, file As FileInfo, [name] As String)

        Dim entry = archive.CreateEntry([name], CompressionLevel.Optimal)

        Using input = file.StreamForReading(),
            output = entry.Open()

            input.CopyTo(output)

        End Using

    End Sub

    <Extension()>
    Public Sub ExtractFromZip([out] As FileInfo, zipFile As FileInfo)

        Using archive = zipFile.ReadZipArchive()

            ' Anything but exactly one entry throws, including an empty archive, which makes the
            ' Single call below unambiguous.
            If archive.Entries.Count <> 1 Then

                Throw New SydadexException(
                    String.Format(Literals.TheCompressedFileParameterBetweenQuotesContainsMoreThanOneFile, zipFile.FullName))

            End If

            ' The output stream cannot be opened unless its folder exists.
            [out].Directory.CreateIfNotExists()

            Dim entry = archive.Entries.Single

            Using output = [out].StreamForWriting(),
                input = entry.Open()

                input.CopyTo(output)

            End Using

        End Using

    End Sub

    <Extension()>
    Public Function IsDirectoryZipped(zipFile As FileInfo) As Boolean

        Dim directory = zipFile.DirectoryZippedName()

        ' Nothing means the entries do not share one top-level folder.
        If directory Is Nothing Then Return False

        ' True only when that folder equals the zip name without extension, e.g. site.zip whose
        ' entries all start with site/.
        Return directory = zipFile.NameWithoutExtension()

    End Function

    <Extension()>
    Public Function DirectoryZippedName(zipFile As FileInfo) As String

        'Lista de nombres completos de contenidos de zip
        Dim entryFullNames = New List(Of String)

        Using archive = zipFile.ReadZipArchive()

            entryFullNames = archive.Entries.
                Select(Function(e) e.FullName()).
                ToList()
        End Using

        'selecciona el primer nivel del entryFullNames
        Dim directories = entryFullNames.
            Select(Function(e) e.Split("/").First()).
            Distinct().
            ToList()

        ' Exactly one distinct first segment is required; an empty archive yields none and returns
        ' Nothing.
        If directories.Count = 1 Then
            Return directories.Single()
        End If

        Return Nothing

    End Function

    <Extension()>
    Public Function ReadZipArchive(file As FileInfo) As ZipArchive
        Return ZipArchive(file, ZipArchiveMode.Read)
    End Function

    <Extension()>
    Private Function ZipArchive(file As FileInfo, mode As ZipArchiveMode) As ZipArchive

        ' Create mode gets a writable stream and every other mode a read-only one; the returned
        ' archive owns the stream and closes it when disposed.
        If mode = ZipArchiveMode.Create Then

            Return New ZipArchive(System.IO.File.OpenWrite(file.FullName), mode)

        Else

            Return New ZipArchive(System.IO.File.OpenRead(file.FullName), mode)

        End If

    End Function

    <Extension>
    Public Function StreamForReading(File As FileInfo) As Stream
        Return System.IO.File.Open(File.FullName, FileMode.OpenOrCreate, FileAccess.Read, FileShare.Read)
    End Function

    <Extension>
    Public Function StreamForWriting(File As FileInfo) As Stream
        Return System.IO.File.Open(File.FullName, FileMode.OpenOrCreate, FileAccess.Write, FileShare.None)
    End Function

    <Extension()>
    Public Sub UnzipNugetTo(file As FileInfo, out As DirectoryInfo)

        ' Only the extension is checked here; the package content is checked after extraction.
        If file.FileExtension() <> FileExtensions.nupkg Then

            Throw New SydadexException(
                String.Format(
                Literals.NotANugetPackageParameterBetweenParentheses, file.Name))

        End If

        ' The temporary folder is made beside the package, so the package's folder must be
        ' writable.
        Dim tempFolder = file.Directory.CreateTempDirectory()

        Try

            file.UnzipInto(tempFolder)

            ' Only the lib/net45 folder is copied out; a package without it is rejected.
            Dim libFolder = tempFolder.CombineDirectory("lib/net45")

            If Not libFolder.Exists Then

                Throw New SydadexException(
                String.Format(
                   Literals.TheNugetPackageNotHasExpectedContentParameterBetweenParentheses, file.Name))

            End If

            libFolder.CopyOverwrittingTo([out])

        Finally

            ' Removes the extracted package whether copying succeeds or fails.
            tempFolder.DeleteIfExists()

        End Try

    End Sub

    <Extension()>
    Public Iterator Function Lines(fi As FileInfo) As IEnumerable(Of String)

        ' As an iterator, the reader opens only when enumeration starts and closes when it ends or
        ' is disposed, so each enumeration rereads the file.
        Using reader = New StreamReader(fi.FullName)

            Dim line = reader.ReadLine()

            While line IsNot Nothing

                Yield line

                line = reader.ReadLine()

            End While

        End Using

    End Function

#Region "Excel"

    <Extension()>
    Public Function ExcelOdbcConnection(excelFile As FileInfo,
                                        Optional driver As String = Nothing) As DataSourceGeneric

        ' When no driver is given, the default ODBC driver covers xls, xlsx, xlsm and xlsb files.
        driver = driver.OrDefault("{Microsoft Excel Driver (*.xls, *.xlsx, *.xlsm, *.xlsb)}")

        Dim connectionString As String = $"Driver={driver};Dbq={excelFile.FullName};"

        Return New DataSourceGeneric() With {.ConnectionString = connectionString}

    End Function

    <Extension()>
    Public Function ReadExcelTable(excelFile As FileInfo, tableName As String,
                                   Optional driver As String = Nothing) As DataTable

        Dim ds = excelFile.ExcelOdbcConnection(driver)

        Dim sql As String = $"SELECT * FROM {tableName.Encorcheta()}"

        Dim dt = ds.ExecuteSydadexSqlSelect(sql, SqlDialect.Default)

        ' Rows where every column is null are collected first and removed afterwards, because
        ' removing rows while enumerating dt.Rows would break the enumeration.
        Dim result = From row As DataRow In dt.Rows
                     Where dt.Columns.ToLista().All(Function(col As DataColumn) row.IsNull(col))

        For Each row In result.ToList

            dt.Rows.Remove(row)

        Next

        Return dt

    End Function

#End Region

End Module
