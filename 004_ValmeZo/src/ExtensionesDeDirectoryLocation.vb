Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices

Public Module ExtensionesDeDirectoryLocation
    <Extension>
    Public Function ToLocation(directory As DirectoryInfo) As DirectoryLocation
        Return New DirectoryLocation(directory)
    End Function

    ''' <summary>
    ''' The files of this folder, not of its subfolders, with the given extension.
    ''' </summary>
    <Extension>
    Public Function GetFilesTopDirectory(location As IDirectoryLocation, extension As FileExtensions) As IEnumerable(Of IFileLocation)
        Return location.GetFiles("*" & extension.DefaultExtension, SearchOption.TopDirectoryOnly)
    End Function

    <Extension>
    Public Function GetFilesAllDirectories(location As IDirectoryLocation) As IEnumerable(Of IFileLocation)
        Return location.GetFiles("*", SearchOption.AllDirectories)
    End Function

    <Extension>
    Public Function Combine(location As IDirectoryLocation, fileName As String, extension As FileExtensions) As IFileLocation
        Return location.Combine(fileName & extension.DefaultExtension)
    End Function

    <Extension>
    Public Function Icon16(location As IDirectoryLocation) As Images16
        Return If(location.Drive Is Nothing, Images16.Folder, location.Drive.Icon16)
    End Function

    <Extension>
    Public Function Icon32(location As IDirectoryLocation) As Images32
        Return If(location.Drive Is Nothing, Images32.Folder, location.Drive.Icon32)
    End Function

    <Extension>
    Public Function IsAmazon(location As IDirectoryLocation) As Boolean
        Return TypeOf location.Drive Is IAmazonS3Bucket
    End Function

    <Extension>
    Public Function IsGitHub(location As IDirectoryLocation) As Boolean
        Return TypeOf location.Drive Is IGitHubDrive
    End Function

    ''' <summary>
    ''' The site settings kept in a folder of the file system; other locations hold none.
    ''' </summary>
    <Extension>
    Public Function BindingProperties(location As IDirectoryLocation) As IBindingProperties
        Dim local = TryCast(location, DirectoryLocation)
        Return local?.Directory.ReadObject(Of SiteBindingProperties)
    End Function

    <Extension>
    Public Function IsSameLocation(location As ILocation, other As ILocation) As Boolean
        If location Is Nothing OrElse other Is Nothing Then Return location Is other
        Return String.Equals(location.Localizator, other.Localizator, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' The extension a file of this kind takes, with its dot: the first pattern of its
    ''' ExtensionDescription without the asterisk (".batch.sql"), or the member's name (".md").
    ''' </summary>
    <Extension>
    Public Function DefaultExtension(extension As FileExtensions) As String
        Dim field = GetType(FileExtensions).GetField(extension.ToString)
        Dim description = TryCast(Attribute.GetCustomAttribute(field, GetType(ExtensionDescriptionAttribute)), ExtensionDescriptionAttribute)
        If description Is Nothing Then Return "." & extension.ToString
        Return description.Pattern.TrimStart("*"c)
    End Function

    ''' <summary>
    ''' The member named by an extension (".md" or "md"), else the narrowest member whose
    ''' ExtensionDescription lists it (".jpg" gives jpeg, not ImageFiles), or Unknown.
    ''' </summary>
    <Extension>
    Public Function ToFileExtension(extension As String) As FileExtensions
        Dim name = If(extension, String.Empty).TrimStart("."c)
        Dim result As FileExtensions
        If [Enum].TryParse(name, True, result) Then Return result
        Return (From field In GetType(FileExtensions).GetFields(BindingFlags.Public Or BindingFlags.Static)
                Let description = field.GetCustomAttribute(Of ExtensionDescriptionAttribute)
                Where description IsNot Nothing AndAlso description.Extensiones.Contains("*." & name, StringComparer.OrdinalIgnoreCase)
                Order By description.Extensiones.Count
                Select CType(field.GetValue(Nothing), FileExtensions)).DefaultIfEmpty(FileExtensions.Unknown).First
    End Function
End Module
