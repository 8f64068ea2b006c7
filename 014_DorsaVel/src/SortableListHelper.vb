Imports System.Windows.Controls
Imports System.Windows.Input

''' <summary>
''' A list that shows a control's DataTarget and reorders it by dragging an item onto another.
''' </summary>
Public Class SortableListHelper(Of T)

    Private ReadOnly Control As ISortableListControl(Of T)
    Private ReadOnly List As ListBox
    Private Arrastrado As Object

    Public Sub New(control As ISortableListControl(Of T), list As ListBox)
        Me.Control = control
        Me.List = list
        ' ItemsSource is bound by name to the control's DataTarget property, so the list follows
        ' that property rather than holding a copy of its value.
        list.SetBinding(ItemsControl.ItemsSourceProperty, New Data.Binding(NameOf(control.DataTarget)) With {.Source = control})
        list.AllowDrop = True
        AddHandler list.PreviewMouseMove, AddressOf OnPreviewMouseMove
        AddHandler list.Drop, AddressOf OnDrop
    End Sub

    Private Sub OnPreviewMouseMove(sender As Object, e As MouseEventArgs)
        ' A drag starts only while the left button is down and the selected item is of type T.
        If e.LeftButton <> MouseButtonState.Pressed OrElse Not TypeOf List.SelectedItem Is T Then Exit Sub
        Arrastrado = List.SelectedItem
        ' DoDragDrop returns only after the drop ends, so Arrastrado is set while OnDrop runs and
        ' cleared afterwards. A drop that does not come from this list finds it Nothing and is
        ' ignored.
        DragDrop.DoDragDrop(List, Arrastrado, DragDropEffects.Move)
        Arrastrado = Nothing
    End Sub

    ''' <summary>The dragged item takes the place of the item it is dropped on.</summary>
    Private Sub OnDrop(sender As Object, e As DragEventArgs)
        ' This walks up from the element under the mouse to its ListBoxItem. That item's
        ' DataContext is the entry it was dropped on.
        Dim destino = CType(e.OriginalSource, DependencyObject).VisualTreeAncestor(Of ListBoxItem)()?.DataContext
        Dim items = Control.DataTarget
        If Arrastrado Is Nothing OrElse destino Is Nothing OrElse items Is Nothing Then Exit Sub
        Dim desde = items.IndexOf(CType(Arrastrado, T)), hasta = items.IndexOf(CType(destino, T))
        ' Dragging the first item onto the third gives desde 0 and hasta 2. A drop on itself or on
        ' an entry missing from DataTarget moves nothing.
        If desde >= 0 AndAlso hasta >= 0 AndAlso desde <> hasta Then items.Move(desde, hasta)
        e.Handled = True
    End Sub

End Class
