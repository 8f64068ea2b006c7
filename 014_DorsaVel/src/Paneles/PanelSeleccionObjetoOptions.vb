' Holds the settings for an object-selection panel, which its constructor reads through
' IPanelSeleccionObjetoOptions. SelectedItem and SelectedItems give the starting selection. They
' are also what the factory functions return when the window is not accepted.
Imports System.Windows
Imports ValmeZo
Imports ValmeZo.Language

Namespace Paneles
Public Class PanelSeleccionObjetoOptions(Of T)
    Implements IPanelSeleccionObjetoOptions(Of T)

    Public Property Title As String Implements IPanelSeleccionObjetoOptions(Of T).Title

    Public Property StartSize As Size Implements IPanelSeleccionObjetoOptions(Of T).StartSize

    Public Property SelectedItem As T Implements IPanelSeleccionObjetoOptions(Of T).SelectedItem

    Public Property SelectedItems As IEnumerable(Of T) Implements IPanelSeleccionObjetoOptions(Of T).SelectedItems

    Public Property ItemsSource As IEnumerable(Of T) Implements IPanelSeleccionObjetoOptions(Of T).ItemsSource

    Public Property ImagePath As String Implements IPanelSeleccionObjetoOptions(Of T).ImagePath

    Public Property ItemTemplate As DataTemplate Implements IPanelSeleccionObjetoOptions(Of T).ItemTemplate

    Public Property ShowFilter As Boolean Implements IPanelSeleccionObjetoOptions(Of T).ShowFilter

    ''' <summary>
    ''' Defaults are the SelectAnObject literal as title, a 250 by 350 start size and a visible
    ''' filter; every other setting stays at its type default.
    ''' </summary>
    Public Sub New(itemsSource As IEnumerable(Of T))
        Title = Literals.SelectAnObject
        StartSize = New Size(250, 350)
        ShowFilter = True
        Me.ItemsSource = itemsSource
    End Sub

End Class
End Namespace
