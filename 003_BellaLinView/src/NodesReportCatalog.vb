' Builds the report catalog tree: a root node lists the dashboard catalog's items that are not
' user items, plus one container node for the dashboard's user items. Each catalog item node
' offers a command that derives a calculated user item from it. The root keeps a reference to the
' container, which GetChildren resets on each rebuild and the create paths fill lazily. New items
' from the root commands, the item nodes and the container's own commands all end up in that
' container, which writes them to the dashboard's user item list.
Imports System.Collections
Imports System.Linq
Imports BellaLin.Models
Imports ValmeZo
Imports ValmeZo.Language.Literals
Imports Sydadex.Sql
Imports DorsaVel
Imports DorsaVel.Paneles

Public Class NodesReportCatalog
    Inherits Reports.NodoSydadexObjetosExtendido

     Friend WithEvents Dashboard As Dashboard

    Private Receptor As Reports.IBusinessItemReceiver

    ''' <summary>
    ''' Re-running the child build also recreates or clears NodeUserBusinessItems, so the root's
    ''' reference follows the dashboard's current user items.
    ''' </summary>
    Private Sub OnDashboardCatalogUpdated(sender As Object, e As EventArgs) Handles Dashboard.CatalogUpdated
        Actualizar()
    End Sub

    Private ReadOnly NewBusinessItemCommand As Comando = New Comando(Common.Language.Literals.NewItem, AddressOf NewBusinessItem)

    Private ReadOnly NewFolderCommand As Comando = New Comando(Common.Language.Literals.NewFolder, AddressOf NewFolder)

    Public Sub New(dashboard As Dashboard, receptor As Reports.IBusinessItemReceiver)
        MyBase.New(dashboard.Catalogo, receptor, False)
        Me.Dashboard = dashboard
        Me.Receptor = receptor
        ObtenedorHijos = AddressOf GetChildren

        ' GetChildren already yields Nodo instances, so building a node only needs a cast.
        ConstructorNodos = Function(node As Object) DirectCast(node, Nodo)
        Comandos = {NewBusinessItemCommand, NewFolderCommand}
    End Sub

    ''' <summary>
    ''' Holds the user items container currently under the root, or Nothing when the dashboard has
    ''' no user items.
    ''' </summary>
    Private NodeUserBusinessItems As NodesReportBusinessItems

    Private Sub NewBusinessItem()
        If NodeUserBusinessItems IsNot Nothing Then
            NodeUserBusinessItems.NewBusinessItemCommand.Execute()
        Else
            ' With no container yet, a temporary one runs the command. It is attached only if the
            ' command added an item, so a cancelled dialog leaves no empty folder under the root.
            Dim nodesUserBusinessItems As New NodesReportBusinessItems(Dashboard, Receptor)
            nodesUserBusinessItems.NewBusinessItemCommand.Execute()
            If nodesUserBusinessItems.Items.Count > 0 Then
                NodeUserBusinessItems = nodesUserBusinessItems
                AddItem(nodesUserBusinessItems)
            End If
        End If
    End Sub

    Private Sub NewFolder()
        If NodeUserBusinessItems IsNot Nothing Then
            NodeUserBusinessItems.NewFolderCommand.Execute()
        Else
            Dim nodesUserBusinessItems As New NodesReportBusinessItems(Dashboard, Receptor)
            nodesUserBusinessItems.NewFolderCommand.Execute()
            If nodesUserBusinessItems.Items.Count > 0 Then
                NodeUserBusinessItems = nodesUserBusinessItems
                AddItem(nodesUserBusinessItems)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the command paths, this adds the container to the tree before the child, because the
    ''' caller has already confirmed the item.
    ''' </summary>
    Friend Sub CreateNewItem(item As UserBusinessItem)
        If NodeUserBusinessItems Is Nothing Then
            NodeUserBusinessItems = New NodesReportBusinessItems(Dashboard, Receptor)
            AddItem(NodeUserBusinessItems)
        End If

        NodeUserBusinessItems.AddNewChild(item)
    End Sub

    Private Iterator Function GetChildren() As IEnumerable(Of Nodo)
        ' User items are left out here because they appear under the container node; a null item
        ' list yields no catalog children.
        For Each item In Dashboard.Catalogo.Items.EmptyIfNull().Where(Function(i) TypeOf i IsNot UserBusinessItem)
            Yield New NodeReportCatalogBusinessItem(Me, item, Receptor, False)
        Next

        ' The container appears only when user items exist; otherwise the reference is cleared so
        ' the create paths build a fresh one.
        If Not Dashboard.UserBusinessItems.IsNullOrEmpty() Then
            NodeUserBusinessItems = New NodesReportBusinessItems(Dashboard, Receptor)
            Yield NodeUserBusinessItems
        Else
            NodeUserBusinessItems = Nothing
        End If


    End Function

End Class

Public Class NodeReportCatalogBusinessItem
    Inherits Reports.NodoSydadexObjetoExtendido

    Public ReadOnly Property Dashboard As Dashboard
        Get
            Return NodesReportCatalog.Dashboard
        End Get
    End Property

    Private NodesReportCatalog As NodesReportCatalog

    Private ReadOnly NewCalculatedItemCommand As Comando = New Comando(Common.Language.Literals.NewCalculatedItem, AddressOf NewCalculatedItem)

    Public Sub New(parentNodeReport As NodesReportCatalog, obj As ICommonBusinessItem, receptor As Reports.IBusinessItemReceiver, allowDragFolders As Boolean)
        MyBase.New(obj, receptor, allowDragFolders)


        ' Folders get no calculated-item command. For other items it goes just before the
        ' documentation command, or at the end if there is none. For example, [A, B, Doc] becomes
        ' [A, B, New, Doc].
        If Not DirectCast(Objeto, IBusinessItem).EsCarpeta() Then
            Dim count = Comandos.Count
            If Comandos.Contains(OpenDocumentationCommand) Then
                count = Comandos.IndexOf(OpenDocumentationCommand)
            ElseIf Comandos.Contains(OpenCatalogDocumentationCommand) Then
                count = Comandos.IndexOf(OpenCatalogDocumentationCommand)
            End If
            Dim cmds = Comandos.ToList()
            cmds.Insert(count, NewCalculatedItemCommand)

            Comandos = cmds
        End If

        NodesReportCatalog = parentNodeReport
        ' Child nodes share the same root, so calculated items created anywhere in the subtree
        ' land in the root's single container.
        ConstructorNodos = Function(o As Object) New NodeReportCatalogBusinessItem(parentNodeReport, o, receptor, allowDragFolders)
    End Sub


    Private Sub NewCalculatedItem()

        ' The user item is seeded from this node's catalog object and reaches the tree only when
        ' the properties panel returns True.
        Dim userItem = New UserBusinessItem(Objeto)
        If PanelUserBusinessItemProperties.EditUserBusinessItem(userItem, Dashboard) Then
            NodesReportCatalog.CreateNewItem(userItem)
        End If

    End Sub
End Class


Public Class NodesReportBusinessItems
    Inherits Nodo
    Implements INodeContainer(Of UserBusinessItem)

    Private ReadOnly Dashboard As Dashboard

    Public Sub New(dashboard As Dashboard, receptor As Reports.IBusinessItemReceiver)
        MyBase.New

        Icono = Recursos.BitmapImage("/Resources/img/16x16/folder.png")
        Me.Dashboard = dashboard
        Dropable = False
        Texto = Common.Language.Literals.UserItems

        ' Children come straight from the dashboard's user item list, so the node always reflects
        ' the model rather than a copy of its own.
        ConstructorNodos = Function(bi) New NodeReportBusinessItem(DirectCast(bi, UserBusinessItem), Me.Dashboard, receptor)
        ObtenedorHijos = Function() Me.Dashboard.UserBusinessItems
        Comandos = {NewBusinessItemCommand, NewFolderCommand}

    End Sub

    Friend ReadOnly NewBusinessItemCommand As Comando = New Comando(Common.Language.Literals.NewBusinessItem, AddressOf NewBusinessItem)
    Friend ReadOnly NewFolderCommand As Comando = New Comando(Common.Language.Literals.NewFolder, AddressOf NewFolder)

    Private Sub NewBusinessItem()
        Dim newItem = New UserBusinessItem()
        If PanelUserBusinessItemProperties.EditUserBusinessItem(newItem, Dashboard) Then
            AddNewChild(newItem)
        End If
    End Sub

    Private Sub NewFolder()
        Dim newItem = New UserBusinessItem()
        ' Only a non-Nothing name leads to a new folder entry.
        newItem.Name = PanelCampoTexto.PreguntarTexto(FolderName, Folder, "")
        If newItem.Name IsNot Nothing Then
            AddNewChild(newItem)
        End If
    End Sub

    ''' <summary>
    ''' Removing first keeps one entry per item, so re-adding or moving an existing item does not
    ''' duplicate it in the dashboard list.
    ''' </summary>
    Public Sub AddItemInModel(item As UserBusinessItem) Implements INodeContainer(Of UserBusinessItem).AddItemInModel
        Me.Dashboard.RemoveIfExistsUserBusinessItem(item)
        Me.Dashboard.AddUserBusinessItem(item)
    End Sub

    ''' <summary>
    ''' The same remove-then-insert order lets a drag within the list reposition an item relative to
    ''' indexItem.
    ''' </summary>
    Public Sub InsertItemInModel(item As UserBusinessItem, indexItem As UserBusinessItem) Implements INodeContainer(Of UserBusinessItem).InsertItemInModel
        Me.Dashboard.RemoveIfExistsUserBusinessItem(item)
        Me.Dashboard.InsertUserBusinessItem(item, indexItem)
    End Sub

    Public Sub RemoveItemFromModel(item As UserBusinessItem) Implements INodeContainer(Of UserBusinessItem).RemoveItemFromModel
        Me.Dashboard.RemoveIfExistsUserBusinessItem(item)
    End Sub
End Class
