' Turns mouse double-clicks into ICommand calls through two independent attached-property
' behaviors. The list-level one goes on a ListView: attaching a command builds a ListViewHandler
' and keeps its delegate in a private attached property, so the same instance can be removed
' later. That delegate runs the command with no parameter. The item-level one goes on a
' ListViewItem and runs the command with that item's own parameter. Both read the command when the
' click happens and pass it through ExecuteCommand.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input

Namespace Behaviors
Public NotInheritable Class ListViewItemCommandBehavior

    ' this entire class can be used for many types of ItemsControl classes by changing the Type for OnListViewItemMouseDoubleClick

#Region "ListView double click command behavior"

    ''' <summary>
    ''' Only the Nothing-to-command and command-to-Nothing transitions hook or unhook. Swapping one
    ''' command for another keeps the existing handler, which picks up the new command at click
    ''' time.
    ''' </summary>
    Public Shared ReadOnly ListViewItemDoubleClickCommandProperty As DependencyProperty = DependencyProperty.RegisterAttached("ListViewItemDoubleClickCommand", GetType(ICommand), GetType(ListViewItemCommandBehavior), New PropertyMetadata(Nothing, AddressOf ListViewItemDoubleClickCommandPropertyChanged))

    ''' <summary>
    ''' RemoveHandler needs the very delegate that was added, so that delegate is stored per
    ''' ListView here.
    ''' </summary>
    Private Shared ReadOnly ListViewDoubleClickHandlerProperty As DependencyProperty = DependencyProperty.RegisterAttached("ListViewDoubleClickHandler", GetType([Delegate]), GetType(ListViewItemCommandBehavior), New PropertyMetadata(Nothing))

    Public Shared Function GetListViewItemDoubleClickCommand(lv As ListView) As ICommand
        Return DirectCast(lv.GetValue(ListViewItemDoubleClickCommandProperty), ICommand)
    End Function

    Public Shared Sub SetListViewItemDoubleClickCommand(lv As ListView, value As ICommand)
        lv.SetValue(ListViewItemDoubleClickCommandProperty, value)
    End Sub

    Private Shared Sub ListViewItemDoubleClickCommandPropertyChanged(lv As ListView, e As DependencyPropertyChangedEventArgs)
        If lv Is Nothing Then
            Return
        End If
        ' A handler object is created on every change, but it is only used on the attach path.
        Dim handler = New ListViewHandler(lv)
        If e.NewValue IsNot Nothing AndAlso e.OldValue Is Nothing Then
            Dim clickHandler = handler.GetNewMouseDoubleClickHandler()
            lv.SetValue(ListViewDoubleClickHandlerProperty, clickHandler)
            ' Passing True registers for handled events too, so double-clicks already marked
            ' handled by inner elements still reach the command.
            lv.AddHandler(ListViewItem.MouseDoubleClickEvent, clickHandler, True)
        ElseIf e.NewValue Is Nothing AndAlso e.OldValue IsNot Nothing Then
            lv.RemoveHandler(ListViewItem.MouseDoubleClickEvent, DirectCast(lv.GetValue(ListViewDoubleClickHandlerProperty), [Delegate]))
            lv.ClearValue(ListViewDoubleClickHandlerProperty)
        End If
    End Sub

    ''' <summary>
    ''' Holds the ListView so its delegate can look up the list's current command when invoked,
    ''' rather than capturing the command at attach time.
    ''' </summary>
    Private Class ListViewHandler

        Private ReadOnly ListView As ListView

        Public Sub New(lv As ListView)
            Me.ListView = lv
        End Sub

        Public Function GetNewMouseDoubleClickHandler() As [Delegate]
            Return New MouseButtonEventHandler(AddressOf OnListViewItemMouseDoubleClick)
        End Function

        Private Sub OnListViewItemMouseDoubleClick(sender As Object, e As MouseButtonEventArgs)
            ' The list-level behavior has no parameter property, so the command always receives
            ' Nothing.
            ExecuteCommand(GetListViewItemDoubleClickCommand(Me.ListView), Nothing, e)
        End Sub

    End Class

    ''' <summary>
    ''' The event is marked handled only when a command exists. With no command bound, the
    ''' double-click continues unhandled.
    ''' </summary>
    Private Shared Sub ExecuteCommand(command As ICommand, commandParameter As Object, e As MouseButtonEventArgs)
        If command IsNot Nothing Then
            command.Execute(commandParameter)
            e.Handled = True
        End If
    End Sub

#End Region

#Region "ListViewItem double click command behavior"

    Public Shared ReadOnly DoubleClickCommandProperty As DependencyProperty = DependencyProperty.RegisterAttached("DoubleClickCommand", GetType(ICommand), GetType(ListViewItemCommandBehavior), New PropertyMetadata(Nothing, AddressOf DoubleClickCommandPropertyChanged))

    Public Shared Function GetDoubleClickCommand(lvi As ListViewItem) As ICommand
        Return DirectCast(lvi.GetValue(DoubleClickCommandProperty), ICommand)
    End Function

    Public Shared Sub SetDoubleClickCommand(lvi As ListViewItem, value As ICommand)
        lvi.SetValue(DoubleClickCommandProperty, value)
    End Sub

    ''' <summary>
    ''' No change callback: the parameter is read only when a double-click happens, so rebinding it
    ''' needs no rehooking.
    ''' </summary>
    Public Shared ReadOnly DoubleClickCommandParameterProperty As DependencyProperty = DependencyProperty.RegisterAttached("DoubleClickCommandParameter", GetType(Object), GetType(ListViewItemCommandBehavior), New PropertyMetadata(Nothing))

    Public Shared Function GetDoubleClickCommandParameter(lvi As ListViewItem) As Object
        Return lvi.GetValue(DoubleClickCommandParameterProperty)
    End Function

    Public Shared Sub SetDoubleClickCommandParameter(lvi As ListViewItem, value As Object)
        lvi.SetValue(DoubleClickCommandParameterProperty, value)
    End Sub

    Private Shared Sub DoubleClickCommandPropertyChanged(lvi As ListViewItem, e As DependencyPropertyChangedEventArgs)
        If lvi Is Nothing Then
            Return
        End If
        If e.NewValue IsNot Nothing AndAlso e.OldValue Is Nothing Then
            ' The handler is a shared method, so each AddressOf yields an equal delegate and
            ' RemoveHandler can undo it without storing anything.
            AddHandler lvi.MouseDoubleClick, AddressOf OnListViewItemMouseDoubleClick
        ElseIf e.NewValue Is Nothing AndAlso e.OldValue IsNot Nothing Then
            RemoveHandler lvi.MouseDoubleClick, AddressOf OnListViewItemMouseDoubleClick
        End If
    End Sub

    Private Shared Sub OnListViewItemMouseDoubleClick(sender As Object, e As MouseButtonEventArgs)
        ' Command and parameter are both read from the clicked item at click time.
        ExecuteCommand(GetDoubleClickCommand(DirectCast(sender, ListViewItem)), GetDoubleClickCommandParameter(DirectCast(sender, ListViewItem)), e)
    End Sub

#End Region

End Class
End Namespace
