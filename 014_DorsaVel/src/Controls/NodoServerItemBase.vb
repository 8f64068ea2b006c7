' Base for tree nodes that each stand for one file on the server. It keeps the server item,
' exposes the item's parent folders, and sets the node text to the item's name, wrapped in a
' read-only mark when asked.
Imports ValmeZo

Namespace Controls
Public MustInherit Class NodoServerItemBase
    Inherits Nodo

    Public ReadOnly ServerItem As Common.ServerFileDefinition

    ''' <summary>The folders of the item's path on the server, outermost first.</summary>
    Public ReadOnly Property PathParts As IEnumerable(Of String)
        Get
            ' For "a/b/report", Split gives a, b and report, and Take then drops the last part,
            ' yielding a and b. A path with no slash yields nothing.
            Dim parts = ServerItem.FullPath.Split("/"c)
            Return parts.Take(parts.Length - 1)
        End Get
    End Property

    Public Sub New(ByVal serverItem As Common.ServerFileDefinition, ByVal showReadOnlyMark As Boolean)
        Me.ServerItem = serverItem
        ' The mark needs both the caller's flag and a read-only item.
        If showReadOnlyMark AndAlso serverItem.IsReadOnly Then
            Texto = String.Format(Common.Language.Literals.ParameterReadonlyBetweenSquareBrackets, serverItem.NameWithoutOrderString)
        Else
            Texto = serverItem.NameWithoutOrderString
        End If
    End Sub

End Class
End Namespace
