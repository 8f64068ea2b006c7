''' <summary>
''' Abstract base with no members, extended by the include and render-body rule classes.
''' </summary>
Friend MustInherit Class Rule

End Class
