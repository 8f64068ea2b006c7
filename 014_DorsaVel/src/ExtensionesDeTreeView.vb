Imports System.Runtime.CompilerServices
Imports System.Windows.Controls

''' <summary>
''' Walking the visual tree, and finding and selecting the Nodo items of a tree.
''' </summary>
Public Module ExtensionesDeTreeView

    ''' <summary>
    ''' Starts from the parent of obj, so obj itself is never returned even when it is a T. It
    ''' climbs until a parent of type T turns up; when the root is reached first, Nothing is
    ''' returned.
    ''' </summary>
    <Extension>
    Public Function VisualTreeAncestor(Of T As DependencyObject)(obj As DependencyObject) As T
        Dim parent = GetParent(obj)
        While parent IsNot Nothing AndAlso Not TypeOf parent Is T
            parent = GetParent(parent)
        End While
        Return CType(parent, T)
    End Function

    ''' <summary>
    ''' Uses the visual parent for a Visual or Visual3D that has one. Otherwise it falls back to the
    ''' logical parent, so the climb can also pass through content elements that have no visual
    ''' parent.
    ''' </summary>
    Private Function GetParent(obj As DependencyObject) As DependencyObject
        If TypeOf obj Is Visual OrElse TypeOf obj Is Media3D.Visual3D Then
            Dim parent = VisualTreeHelper.GetParent(obj)
            If parent IsNot Nothing Then Return parent
        End If
        Return LogicalTreeHelper.GetParent(obj)
    End Function

    ''' <summary>All the visual descendants of type T, depth first.</summary>
    <Extension>
    Public Iterator Function VisualTreeDescendants(Of T As DependencyObject)(obj As DependencyObject) As IEnumerable(Of T)
        ' A non-visual object yields nothing, because VisualTreeHelper.GetChildrenCount throws for
        ' one.
        If Not TypeOf obj Is Visual Then Return
        For i = 0 To VisualTreeHelper.GetChildrenCount(obj) - 1
            Dim child = VisualTreeHelper.GetChild(obj, i)
            ' Each child is yielded before its own descendants, giving pre-order. The recursion
            ' runs through children that are not T too, so matches lying below them are still
            ' found.
            If TypeOf child Is T Then Yield CType(child, T)
            For Each d In child.VisualTreeDescendants(Of T)()
                Yield d
            Next
        Next
    End Function

    ''' <summary>
    ''' Returns every descendant of type T at any depth, not only the direct children.
    ''' </summary>
    <Extension>
    Public Function VisualTreeChilds(Of T As DependencyObject)(obj As DependencyObject) As IEnumerable(Of T)
        Return obj.VisualTreeDescendants(Of T)()
    End Function

    ''' <summary>Takes the node's item out of its parent's model, and the node out of the tree.</summary>
    <Extension>
    Public Sub RemoveFromParent(Of T)(node As INodeReorganizable(Of T))
        ' The cast throws InvalidCastException when the node is not a Nodo.
        CType(node, Nodo).RemoveFromParent(Of T)()
    End Sub

    <Extension>
    Public Function SubNodos(items As ItemsControl) As List(Of Nodo)
        ' Only items that are Nodo are kept; other entries of Items are skipped.
        Return items.Items.OfType(Of Nodo).ToList
    End Function

    ''' <summary>The nodes under items, and with recursive those under them, loading their children.</summary>
    <Extension>
    Public Iterator Function TodosLosSubNodos(Of T As Nodo)(items As ItemsControl, recursive As Boolean) As IEnumerable(Of T)
        ' The items are copied to a list before anything is yielded. Changes made to the
        ' collection while the caller consumes this lazy sequence therefore do not break the loop.
        For Each n In items.Items.OfType(Of Nodo).ToList
            ' A node is yielded before its subtree, and non-T nodes are still descended into.
            If TypeOf n Is T Then Yield CType(n, T)
            If recursive Then
                ' Runs before the node's own Items are walked, so the walk sees what this call put
                ' there.
                n.LeerHijosSiHaceFalta()
                For Each d In n.TodosLosSubNodos(Of T)(True)
                    Yield d
                Next
            End If
        Next
    End Function

    ''' <summary>The selected containers of a tree with multiple selection.</summary>
    <Extension>
    Public Function SelectedItems(tv As TreeView) As IList
        ' When the behaviour holds no list, an empty one comes back, so callers can enumerate it
        ' without a null check.
        Return If(Behaviors.TreeViewSelectionMultipleBehavior.GetSelectedItems(tv), New List(Of Object))
    End Function

    <Extension>
    Public Function SelectedItems(Of T)(tv As TreeView) As IEnumerable(Of T)
        Dim items = tv.SelectedItems.OfType(Of T).ToList
        ' Falls back to the single SelectedItem when the multiple selection holds nothing of type
        ' T.
        If items.Count = 0 AndAlso TypeOf tv.SelectedItem Is T Then items.Add(CType(tv.SelectedItem, T))
        Return items
    End Function

    <Extension>
    Public Function FindNodes(Of T As Nodo)(tv As ItemsControl, predicate As Predicate(Of T)) As IEnumerable(Of T)
        ' ToList forces the whole walk at once, reading the children of every node in the tree.
        Return tv.TodosLosSubNodos(Of T)(True).Where(Function(n) predicate(n)).ToList
    End Function

    <Extension>
    Public Function FindNode(Of T As Nodo)(tv As ItemsControl, predicate As Predicate(Of T)) As T
        ' A null predicate gives Nothing without walking. Otherwise FirstOrDefault stops the lazy
        ' walk at the first match, so only nodes up to it get their children read.
        Return If(predicate Is Nothing, Nothing, tv.TodosLosSubNodos(Of T)(True).FirstOrDefault(Function(n) predicate(n)))
    End Function

    ''' <summary>Selects the first node that fits, expanding its ancestors.</summary>
    <Extension>
    Public Sub SelectNode(Of T As Nodo)(tv As ItemsControl, predicate As Predicate(Of T))
        Dim n = tv.FindNode(predicate)
        If n Is Nothing Then Exit Sub
        ' Expands every ancestor up to the root before the node is selected.
        Dim p = n.NodoPadre
        While p IsNot Nothing
            p.IsExpanded = True
            p = p.NodoPadre
        End While
        n.IsSelected = True
    End Sub

    <Extension>
    Public Sub SelectMultipleNodes(Of T As Nodo)(tv As TreeView, predicate As Predicate(Of T))
        Dim selected = tv.SelectedItems
        For Each n In tv.FindNodes(predicate)
            ' Sets both the node's own flag and the behaviour's attached property. Nodes already
            ' selected stay selected, and the Contains check keeps each node in the list only
            ' once.
            n.IsMultipleSelected = True
            Behaviors.TreeViewSelectionMultipleBehavior.SetIsItemSelected(n, True)
            If Not selected.Contains(n) Then selected.Add(n)
        Next
    End Sub

End Module
