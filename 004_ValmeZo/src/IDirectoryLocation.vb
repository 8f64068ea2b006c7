Imports System.IO

''' <summary>
''' Inherits ILocation, so a directory can be passed wherever an ILocation is expected.
''' </summary>
Public Interface IDirectoryLocation
    Inherits ILocation

    Sub Create()

    ''' <summary>
    ''' Combine yields a file location; use CombineDirectory when the joined path must stay a
    ''' directory.
    ''' </summary>
    Function Combine(filePath As String) As IFileLocation

    Function CombineDirectory(directoryPath As String) As IDirectoryLocation

    ''' <summary>
    ''' SearchOption chooses TopDirectoryOnly or AllDirectories, which includes subfolders.
    ''' </summary>
    Function GetFiles(pattern As String, mode As SearchOption) As IEnumerable(Of IFileLocation)

    ''' <summary>
    ''' Unlike GetFiles, takes no pattern or SearchOption.
    ''' </summary>
    Function GetDirectories() As IEnumerable(Of IDirectoryLocation)
    Function GenerateAccessiblePath() As AccessiblePath

    ReadOnly Property DirectoryName As String
    ReadOnly Property Drive As IDrive
End Interface
