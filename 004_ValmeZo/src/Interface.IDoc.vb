' Documentation contract for items that read and write their own text. It extends to a tree in
' which each item knows its container and Guid, and each container lists its documentable items. A
' container is itself an item, so containers nest.
Imports Sydadex.Sql.Legacy

Public Interface IDocumentable
    Function IsDocumented() As Boolean
    Function ReadDocumentation() As String
    Sub WriteDocumentation(text As String)
End Interface


Public Interface IDocumentableTreeItem
    Inherits IDocumentable
    Function DocumentationParent() As IDocumentableTreeItemContainer
    Property UrlDocumentation As String
    ReadOnly Property Guid As String
End Interface

Public Interface IDocumentableTreeItemContainer
    Inherits IDocumentableTreeItem
    Function DocumentationItems() As IEnumerable(Of IDocumentableTreeItem)
End Interface
