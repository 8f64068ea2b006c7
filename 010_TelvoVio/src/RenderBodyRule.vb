''' <summary>
''' Rule subtype with no members; only its type sets it apart.
''' </summary>
Friend Class RenderBodyRule
    Inherits Rule

End Class
