''' <summary>
''' An item of a tree whose path is built from its own part and its parents'.
''' </summary>
Public Interface IGenericPath(Of TPath, T)
    ReadOnly Property PathName As TPath
    ReadOnly Property FullPath As TPath
End Interface

Public Interface ILocalChildrenable(Of T)
    ReadOnly Property NameWithoutOrderString As String
    Property Parent As T
End Interface

Public Interface ILocalCollectionGroup(Of T, TItem)
    Property Items As IEnumerable(Of TItem)
End Interface

Public Interface IContainer(Of T)
    Property Items As IEnumerable(Of T)
    ReadOnly Property Parent As T
End Interface
