' Helpers that turn accessible paths or path strings into directory and file locations on a given
' drive.
Imports System.Runtime.CompilerServices

Public Module ExtensionesDeIDrive

    <Extension>
    Public Function SubDirectoriesOf(drive As IDrive, dir As IDirectoryLocation, allPaths As IEnumerable(Of AccessiblePath)) As IEnumerable(Of IDirectoryLocation)
        ' A Nothing dir returns every directory location; otherwise it returns only those whose
        ' ParentDirectory IsSameLocation dir, that is, direct children.
        Return allPaths.ToDirectoryLocations(drive).Where(Function(location) dir Is Nothing OrElse location.ParentDirectory.IsSameLocation(dir))
    End Function

    <Extension>
    Public Function CreateFileLocationsFromPaths(drive As IDrive, paths As IEnumerable(Of String)) As IEnumerable(Of IFileLocation)
        Return paths.ToAccessiblePaths.ToFileLocations(drive)
    End Function
End Module
