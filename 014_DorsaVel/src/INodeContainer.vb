Imports Sydadex.Sql
Imports ValmeZo

''' <summary>
''' Contravariant, so a container for a base type also accepts derived items.
''' </summary>
Public Interface INodeContainer(Of In T)
    Sub AddItemInModel(item As T)
    ''' <summary>
    ''' Places item relative to indexItem, which is an existing element.
    ''' </summary>
    Sub InsertItemInModel(item As T, indexItem As T)
    Sub RemoveItemFromModel(item As T)
End Interface

Public Interface INodeContainerOnItemOperations(Of In T)
    Inherits INodeContainer(Of T)

    Sub OnItemOperationStarted()
    Sub OnItemOperationCompleted()
End Interface


Public Interface INodeNotifyChanges
    Event NodeChanged As EventHandler
    Sub RaiseNodeChanged()
End Interface

''' <summary>A node that stands for one model item.</summary>
Public Interface INodeReorganizable(Of Out T)
    ReadOnly Property Item As T
End Interface

''' <summary>
''' A container that takes dropped items only with Ctrl held (RejectChildrenByDefault) or never
''' (RejectChildrenInAnyCase); the drop then goes to its parent.
''' </summary>
Public Interface INodeContainerRejectChildren(Of In T)
    Inherits INodeContainer(Of T)
    ReadOnly Property RejectChildrenByDefault As Boolean
    ReadOnly Property RejectChildrenInAnyCase As Boolean
End Interface
