Imports System.Threading.Tasks
Imports System.Windows.Controls

''' <summary>Small modal window that waits while a task runs on another thread.</summary>
Public NotInheritable Class VentanaEspera

    ''' <summary>Runs action while the window shows titulo; True when it ended without error, else onError gets the error.</summary>
    Public Shared Function MostrarDialogo(titulo As String, action As Action, onError As Action(Of Exception)) As Boolean
        Dim panel As New StackPanel With {.Margin = New Thickness(16)}
        panel.Children.Add(New TextBlock With {.Text = titulo, .Margin = New Thickness(0, 0, 0, 8)})
        panel.Children.Add(New ProgressBar With {.IsIndeterminate = True, .Height = 16})
        Dim ventana As New Window With {.Title = titulo, .Content = panel, .SizeToContent = SizeToContent.WidthAndHeight, .MinWidth = 300,
                                        .WindowStartupLocation = WindowStartupLocation.CenterOwner, .ResizeMode = ResizeMode.NoResize,
                                        .Owner = Application.Current?.Windows.OfType(Of Window).FirstOrDefault(Function(w) w.IsActive)}
        Dim tarea = Task.Run(action)
        tarea.ContinueWith(Sub(t) ventana.Dispatcher.BeginInvoke(Sub() ventana.Close()))
        ventana.ShowDialog()
        If tarea.Exception Is Nothing Then Return True
        onError?.Invoke(tarea.Exception.GetBaseException)
        Return False
    End Function

End Class
