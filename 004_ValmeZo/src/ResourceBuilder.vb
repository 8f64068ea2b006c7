' Extracts files embedded in an assembly's compiled resources. It opens the manifest resource
' named after the assembly with a ".g.resources" suffix and reads a serialized list stored under
' "resources/resources.dic" that maps resource names to relative paths. It then writes each listed
' resource to its path under a target directory. Each read opens a fresh reader over the manifest
' stream.
Imports System.IO
Imports System.Reflection
Imports System.Resources
Imports Sydadex.Sql

Friend Class ResourceBuilder

    Public Const ResourcesEntriesName As String = "resources/resources.dic"

    Public ReadOnly Property Assembly As Assembly

    Public Sub New(assembly As Assembly)
        Me.Assembly = assembly
    End Sub

    Public ReadOnly Property ResourcesNames As IEnumerable(Of String)
        Get
            Using reader = ResourceReader()
                ' ToList materializes the keys before the Using block disposes the reader, so the
                ' query does not run against a closed reader.
                Return reader.OfType(Of DictionaryEntry)() _
                    .Select(Function(r) New With {r, .key = CType(r.Key, String)}) _
                    .Where(Function(item) item.key.StartsWith("resources/")).Select(Function(item) item.key).ToList
            End Using
        End Get
    End Property

    Public Function Entries() As IEnumerable(Of ResourceEntry)
        ' When the dictionary entry is absent the result is an empty array, so CopyTo writes
        ' nothing.
        If ResourcesNames.Contains(ResourcesEntriesName) Then
            Return ReadResource(ResourcesEntriesName).ReadString().SydadexDeserializeList(Of ResourceEntry)
        End If
        Return {}
    End Function

    Public Sub CopyTo(dir As DirectoryInfo)
        For Each entry In Entries()
            Dim fout = dir.Combine(entry.Path)
            CopyTo(fout, entry)
        Next
    End Sub

    Friend Sub CopyTo(out As FileInfo, entry As ResourceEntry)
        ' The parent folder is created first so that entries with nested paths can be written.
        out.Directory.CreateIfNotExists()
        Using resource = ReadResource(entry.ResourceName)
            out.WriteBinaryStream(resource)
        End Using
    End Sub

    Private Function ResourceReader() As ResourceReader
        Dim resourcename As String = $"{Assembly.GetName().Name}.g.resources"
        Dim resourcestream As Stream = Assembly.GetManifestResourceStream(resourcename)
        Return New ResourceReader(resourcestream)
    End Function

    Public Function ReadResource(resourceName As String) As MemoryStream
        Dim typeFromResourceReader As String = Nothing
        Dim valueFromResourceReader As Byte() = Nothing
        Using reader = ResourceReader()
            reader.GetResourceData(resourceName, typeFromResourceReader, valueFromResourceReader)
            ' The raw data returned for a stored stream begins with a four-byte length prefix, so
            ' the returned stream starts after it and covers the remaining bytes.
            Dim offset As Int32 = 4
            Return New MemoryStream(valueFromResourceReader, offset, valueFromResourceReader.Length - offset)
        End Using
    End Function

End Class
