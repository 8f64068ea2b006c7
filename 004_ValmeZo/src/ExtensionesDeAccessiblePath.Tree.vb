Imports System.Runtime.CompilerServices

Partial Public Module ExtensionesDeAccessiblePath
    ''' <summary>
    ''' This path and every path below it.
    ''' </summary>
    <Extension>
    Public Function AllItems(accessiblePath As AccessiblePath) As IEnumerable(Of AccessiblePath)
        ' Pre-order: the path comes before its descendants, and EmptyIfNull lets a leaf whose
        ' Items is Nothing yield just itself.
        Return {accessiblePath}.Concat(accessiblePath.Items.EmptyIfNull.AllItems)
    End Function

    ''' <summary>
    ''' The tree of the given slash-joined file paths; each path is a file.
    ''' </summary>
    <Extension>
    Public Function ToAccessiblePaths(paths As IEnumerable(Of String)) As IEnumerable(Of AccessiblePath)
        Dim files = paths.ToList
        ' The root is built the same way as in DirectoryLocation.GenerateAccessiblePath, but only
        ' its children are returned, so it is not part of the result.
        Dim root As New AccessiblePath With {.Path = String.Empty, .IsAllowed = True}
        For Each path In files
            ' "a/b.txt" is split into the segments a and b.txt, which are added below the root.
            root.AddSubParts(path.Split("/"c), files)
        Next
        Return root.Items.EmptyIfNull
    End Function

    <Extension>
    Public Function ToDirectoryLocations(paths As IEnumerable(Of AccessiblePath), drive As IDrive) As IEnumerable(Of IDirectoryLocation)
        ' Each directory in the tree becomes a location that the given drive creates from its full
        ' path.
        Return paths.AllDirectories.Select(Function(p) drive.CreateDirectoryLocation(p.FullPath)).ToList
    End Function

    <Extension>
    Public Function ToFileLocations(paths As IEnumerable(Of AccessiblePath), drive As IDrive) As IEnumerable(Of IFileLocation)
        ' Each file in the tree becomes a location that the given drive creates from its full
        ' path.
        Return paths.AllFiles.Select(Function(p) drive.CreateFileLocation(p.FullPath)).ToList
    End Function
End Module
