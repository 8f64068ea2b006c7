' Splash window styled from the entry assembly: its background uses that assembly's main colour
' and its image is loaded from the assembly's own resources. It records creation and load times.
' SetMessage can be called from any thread, and WaitUntilTrueOrEsc blocks until a condition holds
' or Escape is pressed.
Imports System.Windows
Imports System.Windows.Controls

Imports System.Windows.Media.Imaging

Public Class SplashScreen

    Public CreationTime, LoadedTime As Date

    Friend Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        CreationTime = Date.Now

        Dim MainAssembly = System.Reflection.Assembly.GetEntryAssembly
        Dim SolutionName = MainAssembly.GetName.Name
        Dim AssemblyMainColor = ValmeZo.ExtensionesDeAssembly.MainColor(MainAssembly).ToMediaColor

        Background = New Media.SolidColorBrush(AssemblyMainColor)

        ' The pack URI uses the entry assembly's short name, so that assembly must contain
        ' Resources/splash_screen.png as a resource.
        Image.Source = BitmapFrame.Create(New Uri(String.Format("pack://application:,,,/{0};component/Resources/splash_screen.png", SolutionName)))

    End Sub

    Private Sub Window_MouseLeftDown(sender As Object, e As Input.MouseButtonEventArgs) Handles Me.MouseLeftButtonDown
        DragMove()
    End Sub

    Public Sub SetMessage(estado As String)
        ' Invoke marshals the update onto the window's dispatcher, so loader threads can report
        ' progress.
        Dispatcher.Invoke(Sub() Proceso.Content = estado)
    End Sub

    Private Sub SplashScreen_Loaded(sender As Object, e As RoutedEventArgs) Handles MyBase.Loaded
        LoadedTime = Date.Now
    End Sub

    Public Sub WaitUntilTrueOrEsc(predicate As Func(Of Boolean))
        Dim Abort As Boolean
        Dim EscapeHandler As Input.KeyEventHandler = Sub(sender, e)
                                                         If e.Key = Input.Key.Escape Then
                                                             Abort = True
                                                         End If

                                                     End Sub
        ' The handler is attached only for this wait and removed afterwards. Escape then sets
        ' Abort, which the captured lambda reads, and affects this call alone.
        AddHandler KeyDown, EscapeHandler
        Common.WaitUntilTrue(Function() predicate() OrElse Abort)
        RemoveHandler KeyDown, EscapeHandler
    End Sub

End Class
