' Adds multi-selection to a WPF TreeView through attached properties. Enabling
' AllowMultipleSelection installs one TreeViewHandler per tree, which listens to mouse-up and
' key-down from items. Depending on the modifier keys, it selects one item, toggles one with Ctrl,
' or selects a Shift range from an anchor item. Each item's state lives in IsItemSelected; its
' change callback adds or removes the container in the tree's SelectedItems list and paints a
' highlight in the item's template. Ranges and arrow navigation use a flat depth-first list of
' generated containers from GetItemsRecursively.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Documents
Imports System.Windows.Input
Imports System.Windows.Media

Namespace Behaviors
Public NotInheritable Class TreeViewSelectionMultipleBehavior

#Region "Allow multiple selection property"

    Public Shared ReadOnly AllowMultipleSelectionProperty As DependencyProperty = DependencyProperty.RegisterAttached("AllowMultipleSelection", GetType(Boolean), GetType(TreeViewSelectionMultipleBehavior), New PropertyMetadata(False, AddressOf [OnAllowMultipleSelectionPropertyChanged]))

    ''' <summary>
    ''' Private per-tree store, so toggling the feature off and on reuses one handler instance.
    ''' </summary>
    Private Shared ReadOnly HandlerProperty As DependencyProperty = DependencyProperty.RegisterAttached("Handler", GetType(TreeViewHandler), GetType(TreeViewSelectionMultipleBehavior))

    Public Shared Function GetAllowMultipleSelection(tv As TreeView) As Boolean
        Return CBool(tv.GetValue(AllowMultipleSelectionProperty))
    End Function

    Public Shared Sub SetAllowMultipleSelection(tv As TreeView, value As Boolean)
        tv.SetValue(AllowMultipleSelectionProperty, value)
    End Sub

    Private Shared Sub OnAllowMultipleSelectionPropertyChanged(obj As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Dim tv As TreeView = TryCast(obj, TreeView)

        If tv IsNot Nothing Then
            ' When enabling and tv.SelectedItems() gives no list, a new empty list is set.
            ' ManageItemIsSelectedChanged records nothing while SelectedItems is Nothing.
            If CBool(e.NewValue) AndAlso tv.SelectedItems() Is Nothing Then
                SetSelectedItems(tv, New List(Of Object)())
            End If
            Dim handler As TreeViewHandler = DirectCast(tv.GetValue(HandlerProperty), TreeViewHandler)
            If handler Is Nothing Then
                handler = New TreeViewHandler(tv)
                tv.SetValue(HandlerProperty, handler)
            End If
            If CBool(e.NewValue) Then
                ' True registers for handled events too, so item clicks and keys already handled
                ' by TreeViewItem still arrive here.
                tv.AddHandler(TreeViewItem.MouseLeftButtonUpEvent, handler.GetNewMouseHandler(), True)
                tv.AddHandler(TreeViewItem.KeyDownEvent, handler.GetNewKeyboardHandler(), True)
            Else
                ' The same handler instance is reused, so these new delegates point at the same
                ' target and method as the ones added.
                tv.RemoveHandler(TreeViewItem.MouseLeftButtonUpEvent, handler.GetNewMouseHandler())
                tv.RemoveHandler(TreeViewItem.KeyDownEvent, handler.GetNewKeyboardHandler())
            End If

        End If

    End Sub

#End Region

#Region "Selected items multiple property"

    ''' <summary>
    ''' Holds TreeViewItem containers, not data items, because ManageItemIsSelectedChanged adds the
    ''' container itself.
    ''' </summary>
    Public Shared ReadOnly SelectedItemsProperty As DependencyProperty = DependencyProperty.RegisterAttached("SelectedItems", GetType(System.Collections.IList), GetType(TreeViewSelectionMultipleBehavior))

    Public Shared Function GetSelectedItems(tv As TreeView) As System.Collections.IList
        Return DirectCast(tv.GetValue(SelectedItemsProperty), System.Collections.IList)
    End Function

    Public Shared Sub SetSelectedItems(tv As TreeView, value As System.Collections.IList)
        tv.SetValue(SelectedItemsProperty, value)
    End Sub

#End Region

#Region "Anchor item property"

    ''' <summary>
    ''' Set only by SelectSingleItem; this is the fixed end of every Shift range.
    ''' </summary>
    Private Shared ReadOnly AnchorItemProperty As DependencyProperty = DependencyProperty.RegisterAttached("AnchorItem", GetType(TreeViewItem), GetType(TreeViewSelectionMultipleBehavior))

    Private Shared Function GetAnchorItem(tv As TreeView) As TreeViewItem
        Return DirectCast(tv.GetValue(AnchorItemProperty), TreeViewItem)
    End Function

    Private Shared Sub SetAnchorItem(tv As TreeView, value As TreeViewItem)
        tv.SetValue(AnchorItemProperty, value)
    End Sub

#End Region

#Region "Is multiple selected property"

    Public Shared ReadOnly IsItemSelectedProperty As DependencyProperty = DependencyProperty.RegisterAttached("IsItemSelected", GetType(Boolean), GetType(TreeViewSelectionMultipleBehavior), New FrameworkPropertyMetadata(New PropertyChangedCallback(AddressOf OnIsItemSelectedChanged)))

    Public Shared Function GetIsItemSelected(target As TreeViewItem) As Boolean
        Return CBool(target.GetValue(IsItemSelectedProperty))
    End Function

    Public Shared Sub SetIsItemSelected(target As TreeViewItem, value As Boolean)
        target.SetValue(IsItemSelectedProperty, value)
    End Sub

    ''' <summary>
    ''' If the item is not yet under a TreeView, handling waits until it loads.
    ''' </summary>
    Private Shared Sub OnIsItemSelectedChanged(obj As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Dim treeViewItem As TreeViewItem = TryCast(obj, TreeViewItem)
        Dim treeView As TreeView = treeViewItem?.VisualTreeAncestor(Of TreeView)()

        If treeView IsNot Nothing Then
            ManageItemIsSelectedChanged(treeViewItem, treeView)
        ElseIf Not treeViewItem.IsLoaded Then
            ' Remove-then-add keeps one pending subscription when the value changes several times
            ' before loading.
            RemoveHandler treeViewItem.Loaded, AddressOf RaiseIsItemSelectedChangedOnItemLoaded
            AddHandler treeViewItem.Loaded, AddressOf RaiseIsItemSelectedChangedOnItemLoaded
        End If
    End Sub

    Private Shared Sub ManageItemIsSelectedChanged(treeViewItem As TreeViewItem, treeView As TreeView)
        Dim selectedItems As System.Collections.IList = GetSelectedItems(treeView)

        If selectedItems IsNot Nothing Then
            Dim newValue As Boolean = GetIsItemSelected(treeViewItem)
            ChangeBackgroundContenido(treeViewItem, newValue)

            If newValue Then
                selectedItems.Add(treeViewItem)
            Else
                selectedItems.Remove(treeViewItem)
            End If
        End If
    End Sub

    Private Shared Sub RaiseIsItemSelectedChangedOnItemLoaded(sender As Object, e As RoutedEventArgs)
        Dim treeViewItem As TreeViewItem = DirectCast(sender, TreeViewItem)
        Dim treeView As TreeView = treeViewItem?.LogicalTreeAncestor(Of TreeView)()

        If treeView IsNot Nothing Then
            ' Applying the template first lets ChangeBackgroundContenido find named template parts
            ' on an item that has only just loaded.
            treeViewItem.ApplyTemplate()
            ManageItemIsSelectedChanged(treeViewItem, treeView)
        End If

        ' One-shot: this unhooks even when no tree was found, so the change is dropped in that
        ' case.
        RemoveHandler treeViewItem.Loaded, AddressOf RaiseIsItemSelectedChangedOnItemLoaded
    End Sub

    ''' <summary>
    ''' Finds the template part "contentBorder" and takes its parent Grid, then that Grid's only
    ''' Grid child. Single throws if there are zero or several. Any exception is caught, so with a
    ''' different template the item is still recorded as selected but gets no highlight.
    ''' </summary>
    Private Shared Sub ChangeBackgroundContenido(treeviewItem As TreeViewItem, isSelected As Boolean)
        Try
            Dim gd As Grid = CType(CType(treeviewItem.Template.FindName("contentBorder", treeviewItem), Border).Parent, Grid)
            Dim ele As Grid = CType(gd.Children.Cast(Of Object).Where(Function(child) TypeOf child Is Grid).[Single](), Grid)
            If isSelected Then
                ele.Background = New SolidColorBrush(Color.FromRgb(177, 214, 240))
            Else
                ele.Background = Nothing
            End If
        Catch ex As Exception
        End Try

    End Sub
#End Region

#Region "Selection logic"

    ''' <summary>
    ''' DeSelectAll clears everything and returns the flat list. A flag flips at the clicked item
    ''' and at the anchor, selecting both ends and everything between, whichever comes first.
    ''' Example: with A,B,C,D,E, anchor B and click D, B turns the flag on and C is selected; D
    ''' turns it off, so B, C and D end up selected. The anchor itself does not move.
    ''' </summary>
    Private Shared Sub SelectMultipleItemsContinuously(tv As TreeView, treeViewItem As TreeViewItem)
        Dim anchorItem As TreeViewItem = GetAnchorItem(tv)

        If anchorItem IsNot Nothing Then
            ' Shift-clicking the anchor collapses to a single selection.
            If ReferenceEquals(anchorItem, treeViewItem) Then
                SelectSingleItem(tv, treeViewItem)
            Else
                Dim areItemsBetweenAnchorAndSellectedItem As Boolean = False

                For Each item As TreeViewItem In DeSelectAll(tv)

                    If ReferenceEquals(item, treeViewItem) OrElse ReferenceEquals(item, anchorItem) Then
                        areItemsBetweenAnchorAndSellectedItem = Not areItemsBetweenAnchorAndSellectedItem
                        SetIsItemSelected(item, True)
                    Else

                        If areItemsBetweenAnchorAndSellectedItem Then
                            SetIsItemSelected(item, True)
                        End If
                    End If

                Next
            End If

        End If

    End Sub

    Private Shared Sub SelectSingleItem(tv As TreeView, treeViewItem As TreeViewItem)
        Call DeSelectAll(tv)
        SetIsItemSelected(treeViewItem, True)
        ' A plain click resets the anchor for later Shift ranges.
        SetAnchorItem(tv, treeViewItem)
    End Sub

    ''' <summary>
    ''' Toggling leaves the anchor unchanged.
    ''' </summary>
    Private Shared Sub ToggleSingleItem(tv As TreeView, treeViewItem As TreeViewItem)
        ' we only toggle the currently selected item nothing has to happen to the others
        Dim newValue As Boolean = Not GetIsItemSelected(treeViewItem)
        SetIsItemSelected(treeViewItem, newValue)

        ' When an item is toggled off while it is also the TreeView's own selected item, that
        ' built-in selection is cleared and focus moves to the tree.
        If Not newValue And treeViewItem.IsSelected Then
            treeViewItem.IsSelected = False
            tv.Focus()
        End If

        Dim anchorItem As TreeViewItem = GetAnchorItem(tv)
        ' Drops entries whose containers are no longer loaded from the tv.SelectedItems() list.
        DeSelectUnloadedItems(tv)
        Dim selectedItems As System.Collections.IList = GetSelectedItems(tv)

        If anchorItem Is Nothing Then
            Dim x = GetIsItemSelected(treeViewItem)
        ElseIf selectedItems IsNot Nothing Then
            Dim x = selectedItems.Count
        End If
    End Sub

    ''' <summary>
    ''' Each IsItemSelected reset fires the change callback, which removes that item from
    ''' SelectedItems. The list is then cleared too. The flat list is returned so range selection
    ''' can walk the same order.
    ''' </summary>
    Private Shared Function DeSelectAll(tv As TreeView) As IEnumerable(Of TreeViewItem)
        Dim allItems As IList(Of TreeViewItem) = GetItemsRecursively(Of TreeViewItem)(tv)

        For Each item As TreeViewItem In allItems
            SetIsItemSelected(item, False)
        Next

        tv.SelectedItems().Clear()
        Return allItems
    End Function

    Private Shared Sub DeSelectUnloadedItems(tv As TreeView)
        Dim selectedItems As List(Of Object) = tv.SelectedItems()

        ' Iterates over a copy because entries are removed from the list during the loop.
        For Each item As TreeViewItem In selectedItems.ToList()
            If Not item.IsLoaded Then
                selectedItems.Remove(item)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Depth-first pre-order over generated containers only. ContainerFromIndex gives Nothing for
    ''' items that have no container (e.g. children of a never-expanded node), so they and their
    ''' descendants are skipped. Example: R1 with children C1 and C2, then R2, gives R1, C1, C2, R2.
    ''' </summary>
    Private Shared Function GetItemsRecursively(Of T As ItemsControl)(parentItem As ItemsControl) As IList(Of T)
        If parentItem Is Nothing Then
            Throw New System.ArgumentNullException("parentItem")
        End If

        Dim itemsRecursively As New List(Of T)()

        For i As Integer = 0 To parentItem.Items.Count - 1
            Dim currentItem As T = TryCast(parentItem.ItemContainerGenerator.ContainerFromIndex(i), T)

            If currentItem IsNot Nothing Then
                itemsRecursively.Add(currentItem)
                itemsRecursively.AddRange(GetItemsRecursively(Of T)(currentItem))
            End If
        Next

        Return itemsRecursively
    End Function

    ''' <summary>
    ''' Looks the item up in the same flat list and offsets its index. It returns Nothing when the
    ''' item is missing or the result is out of range. Example: index 0 with -1 gives -1, so
    ''' Nothing.
    ''' </summary>
    Private Shared Function GetRelativeItem(Of T As ItemsControl)(tv As TreeView, item As T, relativePosition As Integer) As T
        If item Is Nothing Then
            Throw New System.ArgumentNullException("item")
        End If

        Dim begin As T
        Dim allItems As IList(Of T) = GetItemsRecursively(Of T)(tv)

        Dim idx As Integer = allItems.IndexOf(item)

        If idx >= 0 Then
            Dim relativeIdx As Integer = idx + relativePosition

            If relativeIdx >= 0 AndAlso relativeIdx < allItems.Count Then
                Return allItems(relativeIdx)
            End If
        End If

        begin = Nothing
        Return begin
    End Function

#End Region

    ''' <summary>
    ''' Returns Nothing for sources that are not DependencyObjects; otherwise returns the result of
    ''' VisualTreeAncestor(Of TreeViewItem).
    ''' </summary>
    Private Shared Function FindParentTreeViewItem(eventSource As Object) As TreeViewItem
        Dim source As DependencyObject = TryCast(eventSource, DependencyObject)

        If source Is Nothing Then
            Return Nothing
        Else
            Return source.VisualTreeAncestor(Of TreeViewItem)
        End If
    End Function

    ''' <summary>
    ''' Binds the tree to the delegates it creates, so every event applies to the tree that enabled
    ''' the feature.
    ''' </summary>
    Private Class TreeViewHandler

        Private ReadOnly TreeView As TreeView

        Public Sub New(tv As TreeView)
            Me.TreeView = tv
        End Sub

        Public Function GetNewMouseHandler() As [Delegate]
            Return New MouseButtonEventHandler(AddressOf OnTreeViewItemMouseUp)
        End Function

        Public Function GetNewKeyboardHandler() As [Delegate]
            Return New KeyEventHandler(AddressOf OnTreeViewItemKeyDown)
        End Function

        Private Sub OnTreeViewItemMouseUp(sender As Object, e As MouseButtonEventArgs)
            Dim treeViewItem As TreeViewItem = Nothing

            ' Clicks on a ToggleButton, such as the expand arrow, are ignored so expanding or
            ' collapsing does not change the selection.
            If Not TypeOf e.OriginalSource Is System.Windows.Controls.Primitives.ToggleButton Then
                ' A Run is a text element rather than a visual, so the search starts from its
                ' Parent.
                If TypeOf e.OriginalSource Is Run Then
                    treeViewItem = FindParentTreeViewItem(DirectCast(e.OriginalSource, Run).Parent)
                Else
                    treeViewItem = FindParentTreeViewItem(e.OriginalSource)
                End If

                If treeViewItem IsNot Nothing Then

                    ' Modifiers are compared exactly, so Ctrl+Shift falls to Case Else and selects
                    ' a single item.
                    Select Case Keyboard.Modifiers
                        Case ModifierKeys.Control
                            ToggleSingleItem(TreeView, treeViewItem)
                            Exit Select
                        Case ModifierKeys.Shift
                            SelectMultipleItemsContinuously(TreeView, treeViewItem)
                            Exit Select
                        Case Else
                            SelectSingleItem(TreeView, treeViewItem)
                            Exit Select
                    End Select

                    e.Handled = True
                End If
            End If
        End Sub

        Private Sub OnTreeViewItemKeyDown(sender As Object, e As KeyEventArgs)
            If TypeOf e.OriginalSource Is TreeViewItem Then
                Dim treeViewItem As TreeViewItem = DirectCast(e.OriginalSource, TreeViewItem)
                If treeViewItem Is Nothing Then Exit Sub
                Dim itemToSelect As TreeViewItem = Nothing

                Select Case e.Key
                    Case Key.Space
                        ' Space only toggles with Ctrl alone; plain Space is left alone.
                        If Keyboard.Modifiers <> ModifierKeys.Control Then
                            Exit Sub
                        End If
                        ' itemToSelect stays Nothing here, so the block below does nothing after a
                        ' toggle.
                        ToggleSingleItem(TreeView, treeViewItem)
                    Case Key.Up
                        itemToSelect = GetRelativeItem(Of TreeViewItem)(Me.TreeView, treeViewItem, -1)
                        Exit Select
                    Case Key.Down
                        itemToSelect = GetRelativeItem(Of TreeViewItem)(Me.TreeView, treeViewItem, 1)
                        Exit Select
                End Select

                If itemToSelect IsNot Nothing Then

                    ' Ctrl+arrow moves keyboard focus without changing the selection. Shift+arrow
                    ' extends the range from the anchor, and a bare arrow selects one item. Other
                    ' combinations do nothing.
                    Select Case Keyboard.Modifiers
                        Case ModifierKeys.Control
                            Keyboard.Focus(itemToSelect)
                            Exit Select
                        Case ModifierKeys.Shift
                            SelectMultipleItemsContinuously(Me.TreeView, itemToSelect)
                        Case ModifierKeys.None
                            SelectSingleItem(Me.TreeView, itemToSelect)
                            Exit Select
                    End Select
                End If
            End If
        End Sub

    End Class

End Class
End Namespace
