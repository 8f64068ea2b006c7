Namespace Controls

    ''' <summary>
    ''' A tab of TabControlMultiline: a sheet of a report, for example.
    ''' </summary>
    Public Class SydadexTabItem
        Inherits TabItem
    End Class

    Public Class TabControlTabRemovedEventArgs
        Inherits EventArgs

        Public Sub New(item As Object)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As Object
    End Class

    ''' <summary>
    ''' Tabs in as many rows as they need; a tab dragged onto another takes its place
    ''' (TabItemMovido), and RemoveTabItem raises TabRemoved with the tab taken out.
    ''' </summary>
    Public Class TabControlMultiline
        Inherits TabControl

        Public Event TabRemoved(sender As Object, e As TabControlTabRemovedEventArgs)
        Public Event TabItemMovido As EventHandler

        Public Sub RemoveTabItem(item As Object)
            Items.Remove(item)
            RaiseEvent TabRemoved(Me, New TabControlTabRemovedEventArgs(item))
        End Sub

        Protected Overrides Sub OnPreviewMouseMove(e As MouseEventArgs)
            MyBase.OnPreviewMouseMove(e)
            Dim tab = TryCast(e.OriginalSource, DependencyObject)?.VisualTreeAncestor(Of TabItem)()
            If e.LeftButton = MouseButtonState.Pressed AndAlso tab IsNot Nothing AndAlso Items.Contains(tab) Then
                DragDrop.DoDragDrop(tab, New DataObject(GetType(TabItem), tab), DragDropEffects.Move)
            End If
        End Sub

        Protected Overrides Sub OnDrop(e As DragEventArgs)
            MyBase.OnDrop(e)
            Dim dragged = TryCast(e.Data.GetData(GetType(TabItem)), TabItem)
            Dim target = TryCast(e.OriginalSource, DependencyObject)?.VisualTreeAncestor(Of TabItem)()
            If dragged Is Nothing OrElse target Is Nothing OrElse dragged Is target OrElse Not Items.Contains(dragged) Then Return
            Dim index = Items.IndexOf(target)
            Items.Remove(dragged)
            Items.Insert(index, dragged)
            SelectedItem = dragged
            RaiseEvent TabItemMovido(Me, EventArgs.Empty)
        End Sub

        Public Sub New()
            AllowDrop = True
        End Sub
    End Class

End Namespace
