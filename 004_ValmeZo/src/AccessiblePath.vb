' Models a tree of path segments, with each node holding one segment and FullPath joining the
' ancestors' segments with "/". AddSubParts walks a sequence of segments. It reuses a child whose
' Path matches, or it inserts a new allowed child and marks that child as a file when its full
' path is in the given file list. Setting Items re-parents the children and recomputes
' IsAnySubPartAllowed. CreateFileLocations asks the drive for a location for each item that
' AllFiles yields.
Imports System.IO
Imports Sydadex.Sql
Imports System.Runtime.CompilerServices

<SDL("AccessiblePath")>
Public Class AccessiblePath
    Implements IContainer(Of AccessiblePath)

    Public Property Path As String
    Public Property IsFile As Boolean
    Public Property IsAllowed As Boolean
    Public Property Items As IEnumerable(Of AccessiblePath) Implements IContainer(Of AccessiblePath).Items
        Get
            Return _SubParts
        End Get
        Set(value As IEnumerable(Of AccessiblePath))
            ' The flag is rebuilt from the assigned children only. A child counts when it is
            ' allowed itself or already reports an allowed descendant.
            _IsAnySubPartAllowed = False
            If value IsNot Nothing Then
                For Each A In value
                    ' Each child needs its parent set so that FullPath can walk up the tree.
                    A._Parent = Me
                    If A.IsAllowed Or A.IsAnySubPartAllowed Then _IsAnySubPartAllowed = True
                Next
            End If
            _SubParts = value
        End Set
    End Property

    Private _SubParts As IEnumerable(Of AccessiblePath)
    Private _IsAnySubPartAllowed As Boolean
    Public ReadOnly Property IsAnySubPartAllowed As Boolean
        Get
            Return _IsAnySubPartAllowed
        End Get
    End Property
    Private _Parent As AccessiblePath
    <NoSerialize> Public ReadOnly Property Parent As AccessiblePath Implements IContainer(Of AccessiblePath).Parent
        Get
            Return _Parent
        End Get
    End Property

    Public Function FullPath() As String
        ' A root with an empty Path is left out, so the result has no leading "/". For example,
        ' root "" > "a" > "b.txt" gives "a/b.txt".
        If Parent Is Nothing OrElse Parent.Path.IsNullOrEmpty Then
            Return Path
        Else
            Return Parent.FullPath & "/" & Path
        End If
    End Function

    Public Sub AddSubParts(paths As IEnumerable(Of String), fileList As IEnumerable(Of String))
        If paths.IsNullOrEmpty Then Exit Sub
        Dim sub_part As AccessiblePath
        sub_part = Items.EmptyIfNull.FirstOrDefault(Function(p) p.Path = paths.First)
        If sub_part Is Nothing Then
            sub_part = New AccessiblePath With {.Path = paths.First, .IsAllowed = True}
            Dim newItems = Me.Items.EmptyIfNull.Concat({sub_part})
            Me.Items = newItems.OrderBy(Function(p) p.Path).ToList
            sub_part.IsFile = fileList.Contains(sub_part.FullPath)
        End If
        ' Recurses on the remaining segments and stops when none remain. For example, {"a","b"}
        ' reuses or creates "a" here, then "b" under "a".
        sub_part.AddSubParts(paths.Skip(1), fileList)
    End Sub

    Public Function CreateFileLocations(drive As IDrive) As IEnumerable(Of IFileLocation)
        Return Items.AllFiles.Select(Function([file]) drive.CreateFileLocation([file].FullPath)).ToList
    End Function

    Public Overrides Function ToString() As String
        Return FullPath()
    End Function

End Class
