' Extension methods over readable and writable file locations that handle file names, text and
' byte I/O, and a YAML-style front-matter header holding named properties. Header writes follow
' one chain: the existing header is read into a dictionary or a new one is made, then one value or
' a whole object's properties are merged in. The header is then serialized, framed between "---"
' lines, put before the body with its old header stripped, and passed to WriteText. Members that
' only make sense for a local file test for a concrete FileLocation and otherwise do nothing or
' return a default.
Imports Sydadex.Sql
Imports System.Reflection
Imports System.Text

Public Module ExtensionesDeFileLocation

    <System.Runtime.CompilerServices.Extension()>
    Public Sub LockFileIfIsLocal(location As IReadableFileLocation)
        ' Only the concrete FileLocation wraps a local file, so any other location is ignored
        ' without an error.
        If TypeOf location Is FileLocation Then
            location.Cast(Of FileLocation).File.LockFile
        End If
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Sub UnLockFileIfIsLocal(location As IReadableFileLocation)
        ' This mirrors LockFileIfIsLocal and has the same local-only rule.
        If TypeOf location Is FileLocation Then
            location.Cast(Of FileLocation).File.UnLockFile
        End If
    End Sub

    ''' <summary>
    ''' Capitaliza el punto:
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function FileExtension(location As IReadableFileLocation) As FileExtensions
        Return location.FileName.GetFileExtensionFromFileName()
    End Function

    '''<summary>
    ''' No capitaliza el punto:
    '''</summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function FileNameWithoutExtension(location As IReadableFileLocation) As String
        ' The last dot-separated part is dropped, so "report.v2.rep" gives "report.v2". A name
        ' with no dot splits into one part, Take(0) returns nothing, and the result is an empty
        ' string.
        Dim partes = location.FileName.Split(".")
        Return String.Join(".", partes.Take(partes.Count - 1))
    End Function

    ''' <summary>
    ''' Capitaliza el punto
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function Extension(location As IReadableFileLocation) As String
        ' The last dot-separated part gets a leading dot, so "report.v2.rep" gives ".rep". A name
        ' with no dot returns the whole name with a dot in front, so "README" gives ".README".
        Return "." & location.FileName.Split(".").LastOrDefault
    End Function

    ''' <summary>
    ''' Lee todo el texto, y no falla, y elimina el bom si lo detecta
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function TryReadAllText(location As IReadableFileLocation) As String
        Try
            Return location.ReadAllText
        Catch ex As Exception
            ' Any exception is reported through ExcepcionSilenciosa and swallowed, so callers must
            ' handle a Nothing result.
            ex.ExcepcionSilenciosa
            Return Nothing
        End Try
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function Directory(location As IReadableFileLocation) As IO.DirectoryInfo
        ' Locations that are not local have no directory and get Nothing.
        If TypeOf location Is FileLocation Then Return DirectCast(location, FileLocation).File.Directory
        Return Nothing
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function SydadexDeserialize(Of T)(location As IReadableFileLocation) As T
        ' The front matter is removed before deserializing, and the containing directory is passed
        ' as a generic path string.
        Return location.ReadAllText.RemoveYamlHeader.SydadexDeserialize(Of T)(location.Directory.ToGenericPathString)
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function TrySydadexDeserialize(Of T)(location As IReadableFileLocation) As T
        Return [Try](Function() location.SydadexDeserialize(Of T), Nothing)
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Sub WriteBytes(location As IFileLocation, bytes As Byte())
        location.WriteBytes(bytes)
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Function ReadAllText(location As IReadableFileLocation) As String
        Return location.ReadAllBytes.GetString
    End Function

    ''' <summary>
    ''' Escribe el archivo en UTF8 (absteniendose en caso de que se pueda grabar de otra manera)
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Sub WriteObject(Of T)(location As IFileLocation, content As T)
        Dim cnt = content.SydadexSerialize
        location.WriteText(cnt)
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Sub WriteText(location As IFileLocation, content As String)
        ' Writable locations handle their own encoding. Every other location gets UTF-8 bytes with
        ' the BOM added only when the content lacks one, so the output starts with exactly one
        ' BOM.
        If TypeOf location Is IFileLocationFileWritable Then
            location.Cast(Of IFileLocationFileWritable).WriteText(content)
        Else
            Dim bytes = Text.Encoding.UTF8.GetBytes(content)
            If Not content.HasBom Then bytes = Text.Encoding.UTF8.GetPreamble.Concat(bytes).ToArray
            location.WriteBytes(bytes)
        End If
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Function ReadSydadexXml(location As IReadableFileLocation) As ICmlElement
        ' As in SydadexDeserialize, the front matter is removed before the text is parsed.
        Return location.ReadAllText.RemoveYamlHeader.ToSydadexXml
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function TryReadHeaderProperty(Of T)(fi As IReadableFileLocation, name As String) As T
        ' Checking Exists first means a missing file gives Nothing without raising an exception.
        If Not fi.Exists Then Return Nothing
        Return [Try](Function() fi.ReadHeaderProperty(Of T)(name), Nothing)
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function ReadHeaderProperty(Of T)(fi As IReadableFileLocation, name As String) As T
        Dim dict = fi.TrySydadexXmlHeader
        ' A missing or unreadable header returns Nothing, which for a value type T is its default,
        ' for example 0 or False.
        If dict Is Nothing Then Return Nothing
        ' The parent directory's Localizator is passed when the item is read.
        Return dict.GetItem(Of T)(name, fi.ParentDirectory.Localizator)
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function TrySydadexXmlHeader(fi As IReadableFileLocation) As ExpressionDictionary
        Return [Try](Function() fi.SydadexXmlHeader, Nothing)
    End Function

    ''' <summary>
    ''' retorna las propiedades asignadas en el yaml frontmatter
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function SydadexXmlHeader(Of T)(fi As IReadableFileLocation) As T
        Return fi.SydadexXmlHeader().ConvertTo(Of T)()
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function SydadexXmlHeader(fi As IReadableFileLocation) As ExpressionDictionary
        ' A missing file gives Nothing, and callers such as WriteHeaderProperty replace that with
        ' an empty dictionary.
        If Not fi.Exists Then Return Nothing
        Dim localizator As GenericPathString = fi.Localizator
        Return fi.ReadAllText.YamlHeader.ReadExpressionDictionaryHeader(localizator)
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function YamlHeader(fi As IReadableFileLocation) As String
        If fi.Exists Then Return fi.ReadAllText.YamlHeader
        Return Nothing
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Sub WriteHeaderProperty(Of T)(fi As IFileLocation, name As String, value As T)
        ' An existing header is kept and updated, so only the named property changes, and
        ' WriteHeader keeps the body.
        Dim header = fi.SydadexXmlHeader.IfIsNull(New ExpressionDictionary)
        header.SetItemOrNull(name, value)
        fi.WriteHeader(header)
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Sub WriteHeader(fi As IFileLocation, header As ExpressionDictionary)
        ' For an existing file the body is read with its old header stripped, so the rewrite holds
        ' a single header. A new file gets the header alone.
        If fi.Exists Then
            Call fi.WriteText(header, fi.RemoveYamlHeader)
        Else
            Call fi.WriteText(header, "")
        End If
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Private Sub WriteText(fi As IFileLocation, header As ExpressionDictionary, content As String)
        ' The dictionary is serialized to header text and then framed by the String overload.
        fi.WriteText(header.SydadexXmlHeader(), content)
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Friend Sub WriteText(fi As IFileLocation, header As String, content As String)
        Dim sb As New StringBuilder
        ' The output has the form "---", the header, "---", a blank line, then the body. An empty
        ' header leaves out the whole frame, and trimming the body's leading whitespace keeps a
        ' single blank line before it.
        If Not header.IsNullOrEmpty Then
            sb.AppendLine("---")
            sb.AppendLine(header.TrimAllWhitespace)
            sb.AppendLine("---")
            sb.AppendLine()
        End If
        If Not content.IsNullOrEmpty Then
            sb.Append(content.TrimStartWhitespaces)
        End If
        fi.WriteText(sb.ToString)
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Function RemoveYamlHeader(fi As IReadableFileLocation) As String
        Return fi.ReadAllText.RemoveYamlHeader
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Sub CreateIfNotExists(fi As IFileLocation)
        If fi.Exists Then Exit Sub
        ' The empty string goes through WriteText, so a location that is not writable gets a file
        ' holding only the BOM.
        fi.WriteText(String.Empty)
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Sub SaveObject(Of T)(file As IFileLocation, item As T)
        ' With skipNulls set to False, null properties are written as null entries and not
        ' removed.
        file.SaveObject(item, False)
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Private Sub SaveObject(Of T)(file As IFileLocation, item As T, skipNulls As Boolean)
        Dim exp = file.SydadexXmlHeader.IfIsNull(New ExpressionDictionary)
        ' The type's SerializationType decides which properties are written when it has one.
        ' Otherwise T itself is used.
        Dim itemType = GetType(T).SerializationType
        If itemType Is Nothing Then itemType = GetType(T)
        For Each prop In itemType.GetSerializableProperties
            Dim val = prop.GetValue(item)
            ' Each value is converted to its string-serializable form before it is stored. Null
            ' values are removed only when skipNulls is True.
            val = prop.ConvertValueForSerializeAsString(val)
            If skipNulls AndAlso val Is Nothing Then
                exp.RemoveIfExists(prop.Name)
            Else
                exp.SetItemOrNull(prop.Name, val)
            End If
        Next
        ' Keys already in the header that match no property are kept, because the existing
        ' dictionary was loaded first.
        file.WriteHeader(exp)
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Function ReadObject(Of T)(file As IReadableFileLocation) As T
        ' A new instance of T is filled from the header keys. Keys with no matching property, or
        ' with a property that has no setter, are skipped, and properties with no key keep their
        ' default values.
        Dim result As Object = GetType(T).Create
        Dim exp = file.SydadexXmlHeader
        For Each key In exp.Keys
            Dim prop = GetType(T).GetPropertyByName(key)
            If prop Is Nothing OrElse prop.SetMethod Is Nothing Then Continue For
            Dim propValue = prop.PropertyType.CreateFrom(exp.Item(key))
            prop.SetValue(result, propValue)
        Next
        Return CType(result, T)
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function SydadexDeserializeGuid(fi As IReadableFileLocation) As String
        ' The "Guid" property is read from the whole file text, not only from the parsed header
        ' dictionary.
        Return ReadAllText(fi).ReadProperty(Of String)("Guid")
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function TrySydadexDeserializeGuid(fi As IReadableFileLocation) As String
        Return [Try](Function() fi.SydadexDeserializeGuid, Nothing)
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function NiceMarkdownTransform(fi As IReadableFileLocation) As Xml.Linq.XDocument
        Return fi.ReadAllText.NiceMarkdownTransform
    End Function

    ''' <summary>
    ''' Obtiene el Guid de una Documentacion a partir del archivo "id-nombre.ext"
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function GuidOfDocumentationItem(fi As IFileLocation) As String
        ' The text before the first dash, with whitespace trimmed, is the id, so "abc12-Manual.md"
        ' gives "abc12". A name with no dash returns the whole file name.
        Return fi.FileName.Split("-").FirstOrDefault.TrimAllWhitespace
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Sub TryDelete(fi As IFileLocation)
        Try
            fi.Delete()
        Catch ex As Exception
            ' Delete failures are reported silently and never reach the caller.
            ex.ExcepcionSilenciosa
        End Try
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Function EngineContext(location As IFileLocation) As EngineContext
        ' A location that is not local gets a new default EngineContext and not a shared one.
        If TypeOf location Is FileLocation Then Return location.Cast(Of FileLocation).File.EngineContext
        Return New EngineContext
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Sub UpdateAndSaveRegisteredServer(location As IReadableFileLocation)
        ' Nothing happens when no registered server matches this location.
        Dim s = location.FindRegisteredServer
        If s Is Nothing Then Exit Sub
        ' Only .metadata files refresh catalogs and only .rep files refresh reports. Any other
        ' extension does nothing.
        If location.FileExtension = FileExtensions.metadata Then
            s.RefreshServerItemsAndSave(RegisteredServerItemKind.Catalog)
        ElseIf location.FileExtension = FileExtensions.rep Then
            s.RefreshServerItemsAndSave(RegisteredServerItemKind.Report)
        End If
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Function ToCatalogDefinition(file As IReadableFileLocation) As CatalogDefinition
        ' A null location gives Nothing and no definition is built.
        If file Is Nothing Then Return Nothing
        Return New CatalogDefinition(file)
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function ToReportDefinition(file As IReadableFileLocation) As ReportDefinition
        ' As in ToCatalogDefinition, a null location gives Nothing.
        If file Is Nothing Then Return Nothing
        Return New ReportDefinition(file)
    End Function

End Module
