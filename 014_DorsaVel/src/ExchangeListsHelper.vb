Imports System.Windows.Controls
Imports System.Windows.Data
Imports System.Windows.Input

''' <summary>
''' Two lists of one control: the available items (DataSource) and the chosen ones (DataTarget). A
''' double click moves an item to the other list.
''' </summary>
Public Class ExchangeListsHelper(Of T)

    Private ReadOnly Control As IExchangeListsControl(Of T)

    Public Sub New(control As IExchangeListsControl(Of T), source As ListBox, target As ListBox)
        Me.Control = control
        source.SetBinding(ItemsControl.ItemsSourceProperty, New Binding(NameOf(control.DataSource)) With {.Source = control})
        target.SetBinding(ItemsControl.ItemsSourceProperty, New Binding(NameOf(control.DataTarget)) With {.Source = control})
        AddHandler source.MouseDoubleClick, Sub(s, e) Mover(source, control.DataSource, control.DataTarget)
        AddHandler target.MouseDoubleClick, Sub(s, e) Mover(target, control.DataTarget, control.DataSource)
    End Sub

    Private Shared Sub Mover(list As ListBox, desde As ICollection(Of T), hasta As ICollection(Of T))
        If Not TypeOf list.SelectedItem Is T OrElse desde Is Nothing OrElse hasta Is Nothing Then Exit Sub
        Dim item = CType(list.SelectedItem, T)
        desde.Remove(item)
        hasta.Add(item)
    End Sub

End Class
