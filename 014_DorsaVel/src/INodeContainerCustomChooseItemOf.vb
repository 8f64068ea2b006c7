''' <summary>
''' A node container that maps an object of type T2 to an item of type T1 through ChooseItem.
''' </summary>
Public Interface INodeContainerCustomChooseItemOf(Of T1, T2)
    Inherits INodeContainer(Of T1)
    Function ChooseItem(obj As T2) As T1
End Interface
