' A tree node container that edits a list of ICubeItem in place. Child nodes are NodeCubeItem
' instances made by ConstructorNodos from the list that ObtenedorHijos returns. The INodeContainer
' methods add, insert and remove entries directly in CubeItems. The two ChooseItem overloads turn
' a dropped business item or Sydadex node into a new CubeItem.
Imports ValmeZo
Imports ValmeZo.Language

Namespace Reports

    Public Class NodesCubeItems
        Inherits Nodo
        Implements INodeContainer(Of ICubeItem) _
                 , INodeContainerCustomChooseItemOf(Of ICubeItem, ICommonBusinessItem) _
                 , INodeContainerCustomChooseItemOf(Of ICubeItem, NodoSydadexBase)

        ''' <summary>
        ''' This is the model list itself, not a copy. In NodeCubeItem it may be Nothing while the
        ''' item has no children.
        ''' </summary>
        Protected CubeItems As List(Of ICubeItem)

        Protected ReadOnly NewFolderCommand As New Comando(Literals.NewFolder,
            Sub() NewFolder(), Nothing) With {.Icono = Recursos.BitmapImage("/Resources/img/16x16/folder.png")}

        Sub New(items As List(Of ICubeItem))
            Me.Dropable = False
            Me.CubeItems = items
            Me.Comandos = {NewFolderCommand}
            Me.ConstructorNodos = Function(ci As CubeItem) New NodeCubeItem(ci)
            ' The lambda captures the constructor argument, not the CubeItems field, so a list
            ' assigned to CubeItems later does not change what it returns.
            Me.ObtenedorHijos = Function() items
        End Sub

        Private Sub NewFolder()

            Dim item As New CubeItem
            ' The folder is added only when the properties dialog is confirmed.
            If Paneles.VentanaBase.MostrarVentana(New PanelCubeItemProperties(item)) Then
                Me.AddNewChild(Of ICubeItem)(item)
            End If

        End Sub

        Public Sub AddItemInModel(item As ICubeItem) Implements INodeContainer(Of ICubeItem).AddItemInModel
            CubeItems.Add(item)
        End Sub

        Public Sub InsertItemInModel(item As ICubeItem, indexItem As ICubeItem) Implements INodeContainer(Of ICubeItem).InsertItemInModel
            ' The new item goes just before indexItem. If indexItem is missing, IndexOf returns -1
            ' and List.Insert throws.
            CubeItems.Insert(CubeItems.IndexOf(indexItem), item)
        End Sub

        Public Sub RemoveItemFromModel(item As ICubeItem) Implements INodeContainer(Of ICubeItem).RemoveItemFromModel
            CubeItems.Remove(item)
        End Sub

        Public Function ChooseItem(obj As ICommonBusinessItem) As ICubeItem Implements INodeContainerCustomChooseItemOf(Of ICubeItem, ICommonBusinessItem).ChooseItem
            Return New CubeItem(obj)
        End Function

        Public Function ChooseItem(obj As NodoSydadexBase) As ICubeItem Implements INodeContainerCustomChooseItemOf(Of ICubeItem, NodoSydadexBase).ChooseItem
            Return New CubeItem(obj.Objeto)
        End Function

    End Class

End Namespace
