' Wraps one CubeItem as a tree node whose children are that item's Subitems list, reusing the list
' editing inherited from NodesCubeItems. The constructor sets up rename, a properties dialog,
' delete and delete-selected commands, and double-click opens the properties dialog. Only folders
' take children by default. The Subitems list is created when an item operation starts and reset
' to Nothing when the operation completes with no children left, so a childless item keeps a null
' list rather than an empty one. The base field CubeItems and Item.Subitems must always point to
' the same list.
Imports ValmeZo
Imports ValmeZo.Language

Namespace Reports

    Public Class NodeCubeItem
        Inherits NodesCubeItems
        Implements INodeReorganizable(Of CubeItem) _
                 , INodeContainerOnItemOperations(Of ICubeItem) _
                 , INodeContainerRejectChildren(Of ICubeItem)

        Private _CubeItem As CubeItem

        Public ReadOnly Property RejectChildrenByDefault As Boolean Implements INodeContainerRejectChildren(Of ICubeItem).RejectChildrenByDefault
        Public ReadOnly Property RejectChildrenInAnyCase As Boolean Implements INodeContainerRejectChildren(Of ICubeItem).RejectChildrenInAnyCase

        Private ReadOnly PropertiesCommand As Comando
        Private ReadOnly RemoveCommand As Comando
        Private ReadOnly RemoveSelectedCommand As Comando

        Public Sub New(item As CubeItem)
            MyBase.New(item.Subitems)
            _CubeItem = item
            ' RejectChildrenInAnyCase is never assigned here, so it stays False.
            _RejectChildrenByDefault = Not item.IsFolder()
            UpdateText()
            AllowEdit = True
            ' Text edits made in the tree go through ChangeCubeName, which also clears
            ' AutomaticName so the typed name is kept.
            UpdateTextSource = AddressOf ChangeCubeName
            Dropable = True
            PropertiesCommand = New Comando(Literals.Properties, AddressOf Properties)
            RemoveCommand = New Comando(Literals.Delete, AddressOf RemoveAsking)
            RemoveSelectedCommand = New Comando(Literals.DeleteSelected, AddressOf RemoveAsking)
            ' Replaces the base list, which held only NewFolderCommand, with the full set for this
            ' node.
            Comandos = {NewFolderCommand, PropertiesCommand, RemoveCommand, RemoveSelectedCommand}
            ComandoDobleClick = PropertiesCommand
        End Sub

        Private ReadOnly Property Item As CubeItem Implements INodeReorganizable(Of CubeItem).Item
            Get
                Return _CubeItem
            End Get
        End Property

        Private Sub ChangeCubeName(newName As String)
            Item.Name = newName
            Item.AutomaticName = False
        End Sub

        Private Sub UpdateText()
            Texto = Item.Name
        End Sub

        Private Sub Properties()
            ' The text is refreshed only when the dialog returns True, because the dialog may have
            ' changed Name.
            If Paneles.VentanaBase.MostrarVentana(New PanelCubeItemProperties(Item)) Then
                UpdateText()
            End If
        End Sub

        Private Sub RemoveAsking()

            ' The number of selected cube nodes picks the branch; with zero or one selected, only
            ' this node is removed.
            Dim items = TreeView.SelectedItems(Of NodeCubeItem).ToList

            ' With three nodes selected, the user answers one question and each of the three is
            ' removed from its parent.
            If items.Count > 1 Then
                If UserInteraction.Question(Literals.AskWantDeleteAllSelectedCubeElements) Then
                    For Each selectedNode In items
                        selectedNode.RemoveFromParent(Of CubeItem)()
                    Next
                End If
            Else
                ' The message names either a folder or a cube element, followed by the node's
                ' current text.
                If UserInteraction.Question(String.Format(Literals.AskWantRemoveParameterParameterBetweenQuotes,
                                         If(Item.IsFolder(), Literals.TheFolderLowerCase, Literals.TheCubeElementLowerCase), Texto)) Then
                    Me.RemoveFromParent(Of CubeItem)()
                End If
            End If

        End Sub

        ''' <summary>
        ''' The base was built with item.Subitems, which may be Nothing. The new list is assigned to
        ''' both the model and CubeItems so that later add, insert and remove calls write into
        ''' Item.Subitems.
        ''' </summary>
        Private Sub CreateNewListOfSubItemsIfNeeded()

            If Item.Subitems Is Nothing Then
                Item.Subitems = New List(Of ICubeItem)
                CubeItems = Item.Subitems
            End If

        End Sub

        Public Sub OnItemOperationStarted() Implements INodeContainerOnItemOperations(Of ICubeItem).OnItemOperationStarted
            CreateNewListOfSubItemsIfNeeded()
        End Sub

        Public Sub OnItemOperationCompleted() Implements INodeContainerOnItemOperations(Of ICubeItem).OnItemOperationCompleted
            ' This relies on OnItemOperationStarted having run first, since CubeItems may
            ' otherwise still be Nothing.
            If CubeItems.Count = 0 Then
                CubeItems = Nothing
                Item.Subitems = Nothing
            End If
        End Sub

    End Class

End Namespace
