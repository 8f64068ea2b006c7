' Provides tree nodes whose items can be re-parented by drag and drop. On a drop, a node either
' appends the dropped item as its own child (AllowChilds) or asks its parent to insert the item at
' this node's position. Holding Ctrl inverts that choice for a single drop, unless
' RegretChildsInAnyCase is set. NodoContainerReorganizable applies each add, insert and remove to
' its IContainer model before updating the tree, and detaches a dragged node from its old parent
' first.
Imports System.Windows.Input
Imports TelvoVio
Imports ValmeZo
Imports Sydadex.Sql

''' <summary>
''' Nodo que maneja la reorganización (cambios de padre) mediante DragDrop
''' </summary>
''' <typeparam name="T">Tipo de objetos que se contendran en el nodo</typeparam>
Public MustInherit Class NodoReorganizable(Of T)
    Inherits Nodo

    Protected Sub New()
    End Sub

    Private _AllowChilds As Boolean
    Protected Property AllowChilds As Boolean
        Get
            Return _AllowChilds
        End Get
        Set(ByVal value As Boolean)
            _AllowChilds = value
        End Set
    End Property
    Private _RegretChildsInAnyCase As Boolean
    Protected Property RegretChildsInAnyCase As Boolean
        Get
            Return _RegretChildsInAnyCase
        End Get
        Set(ByVal value As Boolean)
            _RegretChildsInAnyCase = value
        End Set
    End Property

    ''' <summary>
    ''' The Ctrl inversion applies only when a parent exists, because a node without one has nowhere
    ''' else to insert. AllowChilds is restored afterwards, so the inversion never outlives the
    ''' drop.
    ''' </summary>
    Protected Overrides Sub OnDrop(ByVal e As System.Windows.DragEventArgs)

        Dim LastAllowChilds = AllowChilds
        If Not RegretChildsInAnyCase AndAlso My.Computer.Keyboard.CtrlKeyDown AndAlso NodoPadre IsNot Nothing Then AllowChilds = Not AllowChilds

        Dim data = DragDropHelper.DraggingObject
        If data IsNot Me Then
            ' Ignores drops of this node onto itself or onto one of its own descendants, which
            ' would otherwise make the node its own ancestor.
            If Not TypeOf data Is Nodo OrElse Not ImDescendantOf(DirectCast(data, Nodo)) Then
                If e.IsMultiDrag Then
                    ManageDropOfMultipleElements(e)
                Else
                    ManageDropOfSingleItem()
                End If
            End If
        End If

        AllowChilds = LastAllowChilds

        e.Handled = True
    End Sub

    Protected Overridable Function ChooseDropedItem(ByVal obj As Object) As T
        Return CType(obj, T)
    End Function


    Public Sub ManageDropOfSingleItem()
        DropItem(DragDropHelper.DraggingObject)
    End Sub

    Protected Friend Sub DropItem(ByVal obj As Object)

        Dim DropedItem = ChooseDropedItem(obj)

        If DropedItem IsNot Nothing Then
            If AllowChilds Then
                AddNewChild(DropedItem)
            Else
                If TypeOf NodoPadre Is NodoReorganizable(Of T) Then
                    DirectCast(NodoPadre, NodoReorganizable(Of T)).InsertNewChild(DropedItem, Me)
                End If
            End If
        End If
    End Sub


    Sub ManageDropOfMultipleElements(ByVal e As System.Windows.DragEventArgs)
        Dim datas As List(Of Object) = e.MultiDragValues().ToLista

        ' Appended children are added in dragged order; insertions at this node's position are
        ' processed in reverse list order.
        If Not AllowChilds Then datas.Reverse()

        For Each data As Object In datas
            DropItem(data)
        Next
    End Sub

    Overridable Shadows Sub AddNewChild(ByVal o As T)
        MyBase.AddItem(o)
        NotifyNodeChanged()
    End Sub

    Protected Overridable Sub InsertNewChild(ByVal o As T, ByVal nodoPosicion As NodoReorganizable(Of T))
        InsertItem(nodoPosicion, o)
        NotifyNodeChanged()
    End Sub

    Protected Overridable Sub RemoveChild(ByVal node As NodoReorganizable(Of T))
        node.EliminarNodo()
        NotifyNodeChanged()
    End Sub

    ''' <summary>
    ''' Requires the parent to be a NodoReorganizable(Of T); otherwise the cast fails.
    ''' </summary>
    Protected Sub RemoveFromParent()
        DirectCast(NodoPadre, NodoReorganizable(Of T)).RemoveChild(Me)
    End Sub

    Protected Overridable Sub NodoPreviewDragLeave(sender As Object, e As System.Windows.DragEventArgs) Handles Me.PreviewDragLeave
        If TypeOf DragDropHelper.DraggingObject Is NodoReorganizable(Of T) AndAlso IsSelected Then IsSelected = False
    End Sub


    ''' <summary>
    ''' While a reorganizable node is dragged over, this node is highlighted. The event is marked
    ''' handled only when this node neither accepts children nor has any.
    ''' </summary>
    Protected Overridable Sub NodoPreviewDragEnter(sender As Object, e As System.Windows.DragEventArgs) Handles Me.PreviewDragEnter
        If TypeOf DragDropHelper.DraggingObject Is NodoReorganizable(Of T) Then
            IsSelected = True
            e.Handled = Not AllowChilds AndAlso Items.Count = 0
        End If
    End Sub

    Protected Overrides Sub NodoPreviewMouseMove(sender As Object, e As MouseEventArgs)
        PerformNodeDragDrop(e)
    End Sub


End Class

''' <summary>
''' Nodo reorganizable que contendrán instancias de containers (cajones)
''' </summary>
''' <typeparam name="T">Tipo de objetos que se contendrán en el nodo</typeparam>
Public Class NodoContainerReorganizable(Of T As IContainer(Of T))
    Inherits NodoReorganizable(Of T)


    ''' <summary>
    ''' The model object this node stands for; parent containers receive it when this node is
    ''' inserted next to or removed.
    ''' </summary>
    Public Property Container As IContainer(Of T)

    Public Sub New(ByVal container As IContainer(Of T))
        Me.Container = container
        AllowDrop = True
    End Sub

    Public Overrides Sub AddNewChild(ByVal o As T)
        Container.AddItem(o)
        MyBase.AddNewChild(o)
    End Sub

    Protected Overrides Sub InsertNewChild(ByVal o As T, ByVal nodoPosicion As NodoReorganizable(Of T))
        Container.InsertItem(o, nodoPosicion.Cast(Of NodoContainerReorganizable(Of T))().Container)
        MyBase.InsertNewChild(o, nodoPosicion)
    End Sub

    Protected Overrides Sub RemoveChild(ByVal node As NodoReorganizable(Of T))
        Container.RemoveItem(node.Cast(Of NodoContainerReorganizable(Of T))().Container)
        MyBase.RemoveChild(node)
    End Sub

    Protected Overrides Function ChooseDropedItem(ByVal obj As Object) As T
        Dim DropedContainer As T
        ' Rejects the drop before touching the source, so a refused drop never detaches the
        ' dragged node. The Nothing result makes DropItem do nothing.
        If Not AllowChilds AndAlso Not TypeOf NodoPadre Is NodoReorganizable(Of T) Then Return Nothing
        If TypeOf obj Is NodoContainerReorganizable(Of T) Then
            ' Removes the dragged node from its old parent, in both the model and the tree, before
            ' it is re-added here.
            DirectCast(obj, NodoContainerReorganizable(Of T)).RemoveFromParent()
            DropedContainer = DirectCast(obj, NodoContainerReorganizable(Of T)).Container
        Else
            DropedContainer = MyBase.ChooseDropedItem(obj)
        End If
        Return DropedContainer
    End Function

End Class
