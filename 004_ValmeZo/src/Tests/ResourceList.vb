Imports System.Reflection
Imports Sydadex.Sql
Imports ValmeZo.Language

Namespace Tests
''' <summary>
''' Keeps resources.dic in step with the resources embedded in an assembly, mapping each resource
''' name to its file under the project's Resources folder.
''' </summary>
Class ResourceList
    Private ReadOnly DirectoryProject As IO.DirectoryInfo
    Public ReadOnly ResourceBuilder As ResourceBuilder

    Public Sub New(projectDirectory As IO.DirectoryInfo, resourceAssembly As Assembly)
        Me.DirectoryProject = projectDirectory
        ResourceBuilder = New ResourceBuilder(resourceAssembly)
    End Sub
    Public ReadOnly Property ResourcesDirectory As IO.DirectoryInfo
        Get
            Return DirectoryProject.CombineDirectory("Resources")
        End Get
    End Property
    Public Function ResourceFiles() As IEnumerable(Of IO.FileInfo)
        Return Entries.Select(Function(e) ResourcesDirectory.Combine(e.Path))
    End Function
    Private Function ToResourceName(file As IO.FileInfo) As String
        ' Builds the name a file is expected to have as a resource, e.g. Resources\Data
        ' Files\A.txt becomes resources/data%20files/a.txt.
        Return DirectoryProject.RelativePath(file).ToLower.Replace("\", "/").Replace(" ", "%20")
    End Function
    Public ReadOnly Property EntriesFile As IO.FileInfo
        Get
            Return DirectoryProject.Combine("resources/resources.dic")
        End Get
    End Property
    Public Sub Save()
        EntriesFile.WriteText(Entries().SydadexSerialize)
        ' Always throws after writing, so a run that had to update the dictionary fails until the
        ' assembly is rebuilt with the new file.
        Throw New SydadexException(Literals.RecompileRequiredToIncorporateChanges & ResourceBuilder.Assembly.GetName.Name)
    End Sub
    Public Sub AssertIsUpdated()
        If Not EntriesFile.Exists Then
            Save()
            Return
        End If
        ' Compares serialized text, so any difference in content or order of entries triggers a
        ' save and its exception.
        If ResourceBuilder.Entries.SydadexSerialize <> Entries.SydadexSerialize Then
            Save()
        End If
    End Sub
    Public Iterator Function Entries() As IEnumerable(Of ResourceEntry)
        For Each resourceName In ResourceBuilder.ResourcesNames
            ' Scans every file under Resources for each resource name; SingleOrDefault throws if
            ' two files give the same name, and no match raises the not-found exception.
            Dim f = ResourcesDirectory.GetFilesAllDirectories("*.*").Where(Function(f2) ToResourceName(f2) = resourceName).SingleOrDefault
            If f Is Nothing Then Throw New SydadexException(Literals.FileNotFoundOfColon & resourceName)
            Yield New ResourceEntry() With {.ResourceName = resourceName, .Path = ResourcesDirectory.RelativePath(f)}
        Next
    End Function

End Class
End Namespace
