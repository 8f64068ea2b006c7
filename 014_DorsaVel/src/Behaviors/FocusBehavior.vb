' Lets XAML mark an element for focus once it has loaded. Setting the Boolean attached property
' hooks the element's Loaded event. On the first load the handler unhooks itself and queues work
' on the dispatcher: a true value focuses the element, and false moves focus upward from it.
Imports System.Windows
Imports System.Windows.Input
Imports DorsaVel.Behaviors


Namespace Behaviors
Public NotInheritable Class FocusBehavior

    ''' <summary>
    ''' The type is nullable with a default of Nothing, so the change callback runs only when a
    ''' value is actually set. The callback only acts when the new value is a Boolean.
    ''' </summary>
    Public Shared ReadOnly FocusInicialProperty As _
       DependencyProperty = _
       DependencyProperty.RegisterAttached _
      ("FocusInicial", _
       GetType(Nullable(Of Boolean)), _
       GetType(FocusBehavior), _
       New PropertyMetadata(Nothing, AddressOf OnFocusFirstPropertyChanged))

    Public Shared Function GetFocusInicial _
       (control As FrameworkElement) As Boolean

        Return CBool(control.GetValue(FocusInicialProperty))

    End Function

    Public Shared Sub SetFocusInicial _
       (control As FrameworkElement, value As Boolean)

        control.SetValue(FocusInicialProperty, value)

    End Sub

    Private Shared Sub OnFocusFirstPropertyChanged _
       (obj As DependencyObject, args As DependencyPropertyChangedEventArgs)
        Dim element As FrameworkElement
        element = TryCast(obj, FrameworkElement)

        If Not element Is Nothing Then
            If TypeOf args.NewValue Is Boolean Then
                ' Removing before adding keeps one subscription when the value is set more than
                ' once before loading.
                RemoveHandler element.Loaded, AddressOf OnControlLoaded
                AddHandler element.Loaded, AddressOf OnControlLoaded
            End If

        End If

    End Sub

    Private Shared Sub OnControlLoaded _
       (sender As Object, e As RoutedEventArgs)

        Dim control = CType(sender, FrameworkElement)
        ' One-shot: later Loaded events of the same element do not move focus again.
        RemoveHandler control.Loaded, AddressOf OnControlLoaded
        ' Queued at Render priority instead of run inline, so focus is applied after the current
        ' Loaded dispatch has returned.
        control.Dispatcher.BeginInvoke(Sub()
                                           If GetFocusInicial(control) Then
                                               control.Focus()
                                           Else
                                               ' False still acts: focus goes to the element above
                                               ' this one in traversal order.
                                               control.MoveFocus(New TraversalRequest(FocusNavigationDirection.Up))
                                           End If
                                       End Sub, System.Windows.Threading.DispatcherPriority.Render)
    End Sub

End Class

End Namespace
