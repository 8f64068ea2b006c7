' Abstract base that wraps a DirectoryEntry and copies its path at construction, leaving the name
' to subclasses.
Imports System.DirectoryServices
Imports ValmeZo

Public MustInherit Class ActiveDirectoryEntity
    Implements IUserBase

    Protected DirEntry As DirectoryEntry

    Public MustOverride Property Name As String Implements IUserBase.Name
    Public Property Path As String

    Public Function EsGrupo() As Boolean
        ' Every schema class other than user counts as a group here.
        Return Me.DirEntry.SchemaClassName.ToLower <> "user"
    End Function

    Protected Sub New(de As DirectoryEntry)
        DirEntry = de
        Path = de.Path
    End Sub

End Class
