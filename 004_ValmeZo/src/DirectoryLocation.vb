Imports System.IO

''' <summary>
''' A folder of the file system, as a location of the program's files.
''' </summary>
<SDL("DIRECTORY LOCATION", SerializationModes.Preserve)>
Public Class DirectoryLocation
    Implements IDirectoryLocation
    Implements ICustomSerialize

    ''' <summary>
    ''' Set by the second constructor or assigned afterwards; every member except DirectoryName
    ''' reads it without a null check, so it must be set before they are used.
    ''' </summary>
    Public Property Directory As DirectoryInfo

    Public Sub New()
    End Sub

    Public Sub New(directory As DirectoryInfo)
        Me.Directory = directory
    End Sub

    Public ReadOnly Property DirectoryName As String Implements IDirectoryLocation.DirectoryName
        Get
            ' The last segment of the path, so C:\data\logs gives logs; Nothing while no directory
            ' is set.
            Return Directory?.Name
        End Get
    End Property

    Public ReadOnly Property Localizator As String Implements IDirectoryLocation.Localizator
        Get
            ' The full path identifies the location; IsSameLocation compares two of these ignoring
            ' case.
            Return Directory.FullName
        End Get
    End Property

    ''' <summary>
    ''' The local file system is reached without a drive.
    ''' </summary>
    Public ReadOnly Property Drive As IDrive Implements IDirectoryLocation.Drive
        Get
            Return Nothing
        End Get
    End Property

    Public Function Exists() As Boolean Implements IDirectoryLocation.Exists
        ' DirectoryInfo caches what it last read, so without Refresh a folder created or deleted
        ' since then would report a stale answer.
        Directory.Refresh()
        Return Directory.Exists
    End Function

    Public Sub Delete() Implements IDirectoryLocation.Delete
        ' The folder is deleted with everything in it; a folder that is already gone is left alone
        ' instead of throwing.
        If Exists() Then Directory.Delete(True)
    End Sub

    Public Function ParentDirectory() As IDirectoryLocation Implements IDirectoryLocation.ParentDirectory
        ' Parent is Nothing at a root such as C:\, so the result is Nothing there.
        Return Directory.Parent?.ToLocation
    End Function

    Public Sub Create() Implements IDirectoryLocation.Create
        Directory.Create()
    End Sub

    Public Function Combine(filePath As String) As IFileLocation Implements IDirectoryLocation.Combine
        ' Path.Combine drops this folder when filePath is absolute, so the file can lie outside
        ' it.
        Return New FileLocation(New FileInfo(Path.Combine(Directory.FullName, filePath)))
    End Function

    Public Function CombineDirectory(directoryPath As String) As IDirectoryLocation Implements IDirectoryLocation.CombineDirectory
        Return New DirectoryLocation(New DirectoryInfo(Path.Combine(Directory.FullName, directoryPath)))
    End Function

    Public Function GetFiles(pattern As String, mode As SearchOption) As IEnumerable(Of IFileLocation) Implements IDirectoryLocation.GetFiles
        ' ToList takes the listing now rather than each time the result is enumerated.
        Return Directory.GetFiles(pattern, mode).Select(Function(f) CType(New FileLocation(f), IFileLocation)).ToList
    End Function

    Public Function GetDirectories() As IEnumerable(Of IDirectoryLocation) Implements IDirectoryLocation.GetDirectories
        Return Directory.GetDirectories.Select(Function(d) CType(New DirectoryLocation(d), IDirectoryLocation)).ToList
    End Function

    ''' <summary>
    ''' The tree of the files below this folder, every node allowed.
    ''' </summary>
    Public Function GenerateAccessiblePath() As AccessiblePath Implements IDirectoryLocation.GenerateAccessiblePath
        Dim root As New AccessiblePath With {.Path = String.Empty, .IsAllowed = True}
        ' This is the index where the relative path starts. For C:\data the trimmed path has 7
        ' characters, giving 8, so C:\data\a\b.txt becomes a\b.txt and then a/b.txt. Trimming
        ' keeps a root such as C:\ from being counted one character too far.
        Dim prefix = Directory.FullName.TrimEnd(Path.DirectorySeparatorChar).Length + 1
        Dim files = Directory.GetFiles("*", SearchOption.AllDirectories).Select(Function(f) f.FullName.Substring(prefix).Replace(Path.DirectorySeparatorChar, "/"c)).ToList
        For Each file In files
            ' Each file is added under the root as its path segments, with the whole list passed
            ' along.
            root.AddSubParts(file.Split("/"c), files)
        Next
        Return root
    End Function

    Public Function SerializeAs() As Object Implements ICustomSerialize.SerializeAs
        ' Serialized as the DirectoryInfo itself.
        Return Directory
    End Function
End Class
