' A site's resource folders, copied as they are when a static site is made.
Imports System.IO
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

''' <summary>
''' The header of the first file of a site's folder: a resources folder says so, and names the
''' folder it is served under as its first Route.
''' </summary>
Public Class DirectoryConfigFile
    Public Property IsResourcesDirectory As Boolean
    Public Property Route As New List(Of String)
    <NoSerialize>
    Public Property FullName As String
End Class

Public Module ExtensionesDeResourcesDirectory
    ''' <summary>
    ''' The header of the folder's first file by name, or Nothing when it has no file or header.
    ''' </summary>
    <Extension>
    Public Function ConfigFile(dir As DirectoryInfo) As DirectoryConfigFile
        Dim fi = dir.GetFiles.OrderBy(Function(f) f.Name).FirstOrDefault
        Dim result = fi?.TrySydadexXmlHeader(Of DirectoryConfigFile)
        If result IsNot Nothing Then result.FullName = fi.FullName
        Return result
    End Function

    <Extension>
    Public Function IsResourcesDirectory(dir As DirectoryInfo) As Boolean
        Return If(dir.ConfigFile?.IsResourcesDirectory, False)
    End Function

    ''' <summary>
    ''' The resources folders below the site's folder.
    ''' </summary>
    <Extension>
    Public Function GetResourcesDirectories(site As DirectoryInfo) As IEnumerable(Of DirectoryInfo)
        Return site.GetDirectories("*", SearchOption.AllDirectories).Where(Function(d) d.IsResourcesDirectory).ToList
    End Function
End Module
