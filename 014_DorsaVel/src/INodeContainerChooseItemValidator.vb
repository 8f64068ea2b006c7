' A node container that can accept or refuse a candidate item, given the object the choice started
' from.
Imports ValmeZo
Imports Sydadex.Sql

Public Interface INodeContainerChooseItemValidator(Of In T)
    Inherits INodeContainer(Of T)
    Function IsValidItem(initialObject As Object, item As T) As Boolean
End Interface
