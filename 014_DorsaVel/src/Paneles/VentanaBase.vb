' Hosts a PanelBase in a DXWindow, sizes the window from the panel's start size and sizability,
' and closes it through accept commands or the Closing handler. Callers cannot use the private
' constructor, so they go through MostrarVentana, MostrarVentanaNoModal, Create or Test. Accepting
' sets the panel's CerrarSinPreguntar before closing, so the unsaved-changes question is skipped.
' The CambiosAceptados field carries the accept result back to MostrarVentana.
Imports System.ComponentModel
Imports ValmeZo
Imports DorsaVel.Paneles
Imports ValmeZo.UserInteraction
Imports System.Windows
Imports DevExpress.Xpf.Bars
Imports DevExpress.Xpf.Core
Imports System.Windows.Controls
Imports ValmeZo.Language
Imports Sydadex.Sql

Namespace Paneles

    Partial Public Class VentanaBase : Inherits DXWindow

        Private _Panel As PanelBase
        Public Property Panel As PanelBase
            Get
                Return _Panel
            End Get
            Set(ByVal value As PanelBase)
                _Panel = value
            End Set
        End Property

        Private Sub New(ByVal u As PanelBase)
            Panel = u
            ' The DataContext is taken from the panel before InitializeComponent, so the window's
            ' markup binds to the panel's data.
            Me.DataContext = Panel.DataContext
            InitializeComponent()

            Dim a As SydadexApplication = TryCast(Application.Current, SydadexApplication)
            If a IsNot Nothing Then
                Icon = a.Icono
            End If

            ' For a fixed width, MaxWidth is bound to the window's own MinWidth so the two stay
            ' equal. For a sizable width, a positive start width only sets the initial width.
            If Not u.IsWidthSizable Then
                If u.StartSize.Width > 0 Then
                    u.MinWidth = u.StartSize.Width
                End If

                SetBinding(MaxWidthProperty, New Data.Binding("MinWidth") With {.Mode = Data.BindingMode.OneWay, .RelativeSource = New Data.RelativeSource(Data.RelativeSourceMode.Self)})
            Else
                If u.StartSize.Width > 0 Then
                    Me.Width = u.StartSize.Width
                End If
            End If

            ' The window's own minimum is kept if the panel's is smaller; otherwise the panel's
            ' minimum plus its horizontal padding is used, e.g. 300 + 10 + 10 = 320.
            MinWidth = IIf(u.MinWidth < MinWidth, MinWidth, u.MinWidth + u.Padding.Left + u.Padding.Right)

            If Not u.IsHeightSizable Then
                If u.StartSize.Height > 0 Then
                    u.MinHeight = u.StartSize.Height
                End If

                SetBinding(MaxHeightProperty, New Data.Binding("MinHeight") With {.Mode = Data.BindingMode.OneWay,
                           .RelativeSource = New Data.RelativeSource(Data.RelativeSourceMode.Self)})
            Else
                If u.StartSize.Height > 0 Then
                    ' A sizable height opens 80 taller than the start height, e.g. 400 gives 480.
                    Me.Height = u.StartSize.Height + 80
                End If
            End If
        End Sub

        ''' <summary>
        ''' Shows a hidden, minimized window for 200 ms while a listener collects binding traces,
        ''' then closes it. The listener is removed even if showing fails. A recorded panel
        ''' exception wins over traced text.
        ''' </summary>
        Public Shared Sub Test(ByVal Panel As PanelBase)
            Dim l As New BinderListener
            PresentationTraceSources.DataBindingSource.Listeners.Add(l)

            Try
                Dim j As New VentanaBase(Panel) With {.WindowState = WindowState.Minimized, .ShowInTaskbar = False, .Visibility = Visibility.Hidden}
                j.Show()
                System.Threading.Thread.Sleep(200)
                j.Close()
            Finally
                PresentationTraceSources.DataBindingSource.Listeners.Remove(l)
            End Try

            ' A non-zero count converts to True.
            If Panel.BindingExceptions.Count Then
                Throw Panel.BindingExceptions.First
            ElseIf Not Global.Sydadex.Sql.ExtensionesDeEnumerable.IsNullOrEmpty(l.ToString) Then
                Throw New SydadexException(Literals.BindingErrorsColon & " " & l.ToString)
            End If
        End Sub

        Public Shared Function MostrarVentana(ByVal Panel As PanelBase) As Boolean
            System.Windows.Input.Mouse.OverrideCursor = Nothing
            Dim i As New VentanaBase(Panel)
            i.ShowDialog()
            ' This is True only if Aceptar ran; any other close leaves it False.
            Return i.CambiosAceptados
        End Function

        Public Shared Sub MostrarVentanaNoModal(ByVal Panel As PanelBase)
            MostrarVentanaNoModal(Panel, Nothing)
        End Sub

        Public Shared Sub MostrarVentanaNoModal(ByVal Panel As PanelBase, ByVal closeAction As Action)
            Dim i As New VentanaBase(Panel)
            If closeAction IsNot Nothing Then
                AddHandler i.Closed, Sub() closeAction.Invoke()
            End If
            i.ShowEnsuringNotBehind
        End Sub

        Public Shared Function Create(ByVal panel As PanelBase) As VentanaBase
            Return New VentanaBase(panel)
        End Function

        ''' <summary>
        ''' Closes without the unsaved-changes question but leaves CambiosAceptados False.
        ''' </summary>
        Protected Sub OnCerrar(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
            Me.CerrarAceptado()
            e.Handled = True
        End Sub

        Private CambiosAceptados As Boolean = False

        Private _AcceptCommand As New Comando(AddressOf OnAceptar)
        Public ReadOnly Property AcceptCommand As Comando
            Get
                Return _AcceptCommand
            End Get
        End Property

        Private _AcceptAsyncCommand As New Comando(AddressOf OnAceptarAsync)
        Public ReadOnly Property AcceptAsyncCommand As Comando
            Get
                Return _AcceptAsyncCommand
            End Get
        End Property

        Public Sub OnAceptar()
            ' If the accept button only closes, nothing is saved; otherwise the window closes only
            ' when saving returns True.
            If Panel.BtnAceptarSoloCierra OrElse Panel.GuardarCambios Then
                Aceptar()
            End If
        End Sub

        Private Sub Aceptar()
            ' Close runs first, while CambiosAceptados is still False; the flag is set after Close
            ' returns.
            Me.CerrarAceptado()
            Me.CambiosAceptados = True
        End Sub

        Private Sub CerrarAceptado()
            ' This must be set before Close, because the Closing handler reads it.
            Panel.CerrarSinPreguntar = True
            Close()
        End Sub

        Private Sub VentanaBase_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
            ' The question is asked only for a modified panel not flagged to close silently, and a
            ' No cancels the close. OnClose runs only if the close goes ahead.
            If Panel.CerrarSinPreguntar = False And Panel.Modificado Then
                If Not UserInteraction.Question(Literals.ThereAreUnsavedChangesAskEnsureWantCloseAndLoseChanges) Then e.Cancel = True
            End If

            If Not e.Cancel Then Panel.OnClose()
        End Sub

        Private Sub DXWindow_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
            ' Centres the window in the work area once its size is known, e.g. height 1000 and
            ' window 400 gives Top 300.
            Top = (SystemParameters.WorkArea.Height / 2) - (ActualHeight / 2)
            Left = (SystemParameters.WorkArea.Width / 2) - (ActualWidth / 2)
        End Sub

        Private Sub OnTargetUpdated(ByVal sender As Object, ByVal e As System.Windows.Data.DataTransferEventArgs)
            ' When MinHeight changes through a binding after loading, only Top is recomputed.
            If IsLoaded AndAlso e.Property Is FrameworkElement.MinHeightProperty Then
                Top = (SystemParameters.WorkArea.Height / 2) - (ActualHeight / 2)
            End If
        End Sub

        ''' <summary>
        ''' Errors from the awaited save are shown here, since an Async Sub gives callers no task to
        ''' observe.
        ''' </summary>
        Public Async Sub OnAceptarAsync()
            Try
                If Panel.BtnAceptarSoloCierra OrElse Await Panel.GuardarCambiosAsync() Then
                    Aceptar()
                End If
            Catch ex As Exception
                UserInteraction.Box(Literals.AnErrorOccurredDuringDataValidation, ex)
            End Try
        End Sub

    End Class

End Namespace
