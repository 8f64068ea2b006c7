' Wraps one UserBusinessItem from a Dashboard as a tree node that is either a folder or a business
' item, and keeps the node's text and icon in step with it. The constructor picks commands by item
' kind, and child nodes are built with the same dashboard and receiver from the item's Items.
' Non-folder items are handed to an IBusinessItemReceiver by a command or a double-click. Model
' edits made through the container interface detach the item from the dashboard before attaching
' it under this item. The dashboard is told of changes once the item operation completes. Dragging
' carries either this item or every droppable selected node.
Imports System.Windows
Imports System.Windows.Controls
Imports BellaLin.Models
Imports DorsaVel
Imports DorsaVel.Reports
Imports ValmeZo
Imports DorsaVel.Paneles
Imports Sydadex.Sql
Public Class NodeReportBusinessItem
    Inherits Nodo

    Implements INodeContainer(Of UserBusinessItem)
    Implements INodeReorganizable(Of UserBusinessItem)
    Implements INodeContainerOnItemOperations(Of UserBusinessItem)
    Implements INodeContainerRejectChildren(Of UserBusinessItem)

    ''' <summary>
    ''' Assigned only in the constructor; all later edits change this object in place rather than
    ''' replacing it.
    ''' </summary>
    Private _UserBusinessItem As UserBusinessItem

#Region " CONSTRUCTOR "

    Private _RejectChildrenByDefault As Boolean
    Public ReadOnly Property RejectChildrenByDefault As Boolean Implements INodeContainerRejectChildren(Of UserBusinessItem).RejectChildrenByDefault
        Get
            Return _RejectChildrenByDefault
        End Get
    End Property

    Private _RejectChildrenInAnyCase As Boolean
    Public ReadOnly Property RejectChildrenInAnyCase As Boolean Implements INodeContainerRejectChildren(Of UserBusinessItem).RejectChildrenInAnyCase
        Get
            Return _RejectChildrenInAnyCase
        End Get
    End Property

    Public Sub New(ByVal businessItem As UserBusinessItem, ByVal dashboard As Dashboard, ByVal receptor As IBusinessItemReceiver)
        _UserBusinessItem = businessItem
        Me.Dashboard = dashboard
        Me.Receptor = receptor
        ' Business items reject children by default; folders accept them.
        _RejectChildrenByDefault = Not businessItem.EsCarpeta

        ActualizarTexto()
        ActualizarIcono()

        ' Each child node gets this node's dashboard and receiver, so a whole subtree shares them.
        ConstructorNodos = Function(o As Object) New NodeReportBusinessItem(o, dashboard, receptor)
        ObtenedorHijos = Function() businessItem.Items.EmptyIfNull()

        ' Folder menu order is Properties, documentation commands, New business item, New folder,
        ' Delete; a business item also gets the move-to-query command after Properties.
        Comandos = {PropertiesCommand}
        If Not businessItem.EsCarpeta Then
            AutoLeerHijos = True
            ComandoDobleClick = MoveToQueryCommand
            Comandos = Comandos.Concat({MoveToQueryCommand})
        End If
        Comandos = Comandos.Concat(businessItem.DocumentationCommands)
        Comandos = Comandos.Concat({NewBusinessItemCommand, NewFolderCommand, DeleteCommand})

        ComandoSup = DeleteCommand

        ' These are offered instead of the single-node commands when several nodes are selected
        ' together.
        ComandosGrupoSeleccionado = {MoveAllToQueryCommand, DeleteSelectedCommand}

    End Sub
#End Region
#Region " MENSAJES "
    Private Sub NewBusinessItem()
        Dim userbusinessitem As New UserBusinessItem
        ' The new item becomes a child only if the editor returns True; otherwise the object is
        ' dropped.
        If PanelUserBusinessItemProperties.EditUserBusinessItem(userbusinessitem, Dashboard) Then AddNewChild(userbusinessitem)
    End Sub

    Private Sub NewFolder()
        Dim userbusinessitem As New UserBusinessItem
        userbusinessitem.Name = PanelCampoTexto.PreguntarTexto(Common.Language.Literals.FolderName, Common.Language.Literals.Folder, String.Empty)
        ' Only Nothing cancels here, so an empty answer still creates a folder, while
        ' FolderProperties ignores empty names.
        If userbusinessitem.Name IsNot Nothing Then AddNewChild(userbusinessitem)
    End Sub

    Private Sub MoveToQuery()
        Receptor.RecibirObjeto(Item)
    End Sub

    Private Sub MoveAllToQuery()
        For Each Nodo As NodeReportBusinessItem In Me.TreeView.SelectedItems(Of NodeReportBusinessItem)()
            ' Folders in the selection are skipped; each remaining node sends its own item through
            ' its own receiver.
            If Not Nodo.Item.EsCarpeta Then Nodo.MoveToQuery()
        Next
    End Sub

    Private Sub DeleteAsking()
        ' ToList takes a fixed list before any node is removed.
        Dim nodes = Me.TreeView.SelectedItems(Of NodeReportBusinessItem)().ToList
        ' With two or more nodes selected, one generic question covers all of them. Otherwise only
        ' this node is removed, after a question naming it as a folder or a business item.
        If nodes.Count > 1 Then
            If UserInteraction.Question(Common.Language.Literals.AskWantDeleteAllSelectedBusinessItems) Then
                For Each nod In nodes
                    nod.RemoveFromParent()
                Next
            End If
        Else
            If UserInteraction.Question(String.Format(Common.Language.Literals.AskWantRemoveParameterParameterBetweenQuotes,
                                 If(Me.Item.EsCarpeta, Common.Language.Literals.TheFolderLowerCase, Common.Language.Literals.TheBusinessItemLowerCase), Me.Texto)) Then Me.RemoveFromParent()
        End If
    End Sub

    Private Sub ActualizarTexto()
        Texto = Item.CurrentLocalizedName
    End Sub

    Private Sub ActualizarIcono()
        Icono = ExtensionesDeIconos.Icono(Item)
    End Sub

    Private Sub Properties()
        If Item.EsCarpeta Then
            FolderProperties()
        Else
            If PanelUserBusinessItemProperties.EditUserBusinessItem(Item, Dashboard) Then
                ' Assigning the property to itself runs its setter again with the same value.
                Dashboard.UserBusinessItems = Dashboard.UserBusinessItems
                ActualizarTexto()
                ActualizarIcono()
            End If
        End If
    End Sub

    Private Sub FolderProperties()
        ' The prompt starts with the current name; a Nothing or empty answer keeps the old name,
        ' and the icon is left as is.
        Dim FolderName = PanelCampoTexto.PreguntarTexto(Common.Language.Literals.FolderName, Common.Language.Literals.Folder, Item.Name)
        If FolderName.IsNotNullOrEmpty Then
            Item.Name = FolderName
            ActualizarTexto()
        End If
    End Sub

#End Region
#Region " PROPIEDADES "

    Friend ReadOnly Dashboard As Dashboard

    Private ReadOnly Receptor As IBusinessItemReceiver

#End Region
#Region " COMANDOS "

    Friend ReadOnly NewBusinessItemCommand As New Comando(Common.Language.Literals.NewBusinessItem, AddressOf NewBusinessItem)
    Friend ReadOnly NewFolderCommand As New Comando(Common.Language.Literals.NewFolder, AddressOf NewFolder)
    Private ReadOnly MoveToQueryCommand As New Comando(Common.Language.Literals.PassToQuery, AddressOf MoveToQuery)
    Private ReadOnly MoveAllToQueryCommand As New Comando(Common.Language.Literals.PassAllToQuery, AddressOf MoveAllToQuery)

    ''' <summary>
    ''' Both delete commands call DeleteAsking, which chooses between single and group deletion from
    ''' the selection count.
    ''' </summary>
    Private ReadOnly DeleteCommand As New Comando(Common.Language.Literals.Delete, AddressOf DeleteAsking) With {
        .Icono = Wpf.Recursos.BitmapImage("/Resources/img/16x16/delete2.png")
    }
    Private ReadOnly DeleteSelectedCommand As New Comando(Common.Language.Literals.DeleteSelected, AddressOf DeleteAsking) With {
        .Icono = Wpf.Recursos.BitmapImage("/Resources/img/16x16/delete2.png")
    }
    Private ReadOnly PropertiesCommand As New Comando(Common.Language.Literals.Properties, AddressOf Properties)

#End Region
    ''' <summary>
    ''' <see cref="INodeReorganizable(Of UserBusinessItem).Item"/>
    ''' </summary>
    Private ReadOnly Property Item As UserBusinessItem Implements INodeReorganizable(Of UserBusinessItem).Item
        Get
            Return _UserBusinessItem
        End Get
    End Property

#Region " Interface "

    Public Sub AddItemInModel(ByVal item As UserBusinessItem) Implements INodeContainer(Of UserBusinessItem).AddItemInModel
        ' The item is first detached from the dashboard, then appended to this item's children.
        Me.Dashboard.RemoveIfExistsUserBusinessItem(item)
        Me.Item.AddItem(item)
    End Sub

    Public Sub InsertItemInModel(ByVal item As UserBusinessItem, ByVal itemIndex As UserBusinessItem) Implements INodeContainer(Of UserBusinessItem).InsertItemInModel
        Me.Dashboard.RemoveIfExistsUserBusinessItem(item)
        ' Same order as AddItemInModel, but the item is placed relative to the itemIndex item
        ' rather than appended.
        Me.Item.InsertItem(item, itemIndex)
    End Sub


    Public Sub RemoveItemFromModel(ByVal item As UserBusinessItem) Implements INodeContainer(Of UserBusinessItem).RemoveItemFromModel
        ' Unlike adding and inserting, removal touches only this item's children and not the
        ' dashboard.
        Me.Item.RemoveItem(item)
    End Sub

#End Region
#Region " INodeContainerOnItemOperations "
    Public Sub OnItemOperationStarted() Implements INodeContainerOnItemOperations(Of UserBusinessItem).OnItemOperationStarted
        'Do nothing
    End Sub

    Public Sub OnItemOperationCompleted() Implements INodeContainerOnItemOperations(Of UserBusinessItem).OnItemOperationCompleted
        ' The dashboard is notified here, after the whole operation, and not in each Add, Insert
        ' or Remove call.
        Me.Dashboard.OnUserBusinessItemsChanges()
    End Sub
#End Region
#Region "Multidrag"
    Protected Overrides Sub NodoPreviewMouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs)
        ' Nothing happens unless a helper is present and it reports that this mouse move can start
        ' a drag.
        If DragDropHelper Is Nothing OrElse Not DragDropHelper.CanDoDragDrop(e) Then Exit Sub

        If Me.EstaCompartiendoSeleccion Then
            ' Only selected nodes marked Dropable are packed. Their drop texts and items go in
            ' matching order, with this node's item passed as the lead item.
            Dim nodesDropables = Me.TreeView.SelectedItems(Of NodeReportBusinessItem)().Where(Function(nodo) nodo.Dropable).ToList
            DragDropHelper.DoMultiDragDrop(DataFormats.Text, nodesDropables.Select(Function(n) n.TextoDrop).ToList, GetType(Common.ICommonBusinessItem), Item,
                                                  nodesDropables.Select(Function(n) n.Item).ToList)
        Else
            DragDropHelper.DoDragDrop(DataFormats.Text, TextoDrop, GetType(Common.ICommonBusinessItem), Item)
        End If
    End Sub
#End Region
End Class
