' Base WPF UserControl for panels hosted in a window. It holds window settings such as size,
' buttons and title, wraps a model in a ViewModelClon that also becomes the DataContext, and keeps
' a Modificado dependency property that tracks unsaved changes. Assigning the clone clears
' Modificado, and each PropertyChanged from the clone may set it again. GuardarCambios saves
' through the clone and raises CambiosGuardados. The async save path and OnClose share one
' CancellationTokenSource, which CancelAndNewToken replaces on each call.
Imports System.ComponentModel
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Threading
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media

Namespace Paneles
    Public MustInherit Class PanelBase
        Inherits UserControl

        Friend ReadOnly BindingExceptions As New List(Of Exception)

        Public Property StatusBar As Control
        Public Property Ribbon As Control
        Public Property StartSize As Windows.Size
        Public Property IsWidthSizable As Boolean = True
        Public Property IsHeightSizable As Boolean = True
        Public Property ExtraActions As IEnumerable(Of Comando)
        Public Property AcceptButtonIcon As ImageSource = Recursos.BitmapImage("/Resources/img/32x32/disk_blue.png")
        Public Property AcceptButtonText As String = Common.Language.Literals.Accept
        Public Property AcceptAsync As Boolean

        Public Event CambiosGuardados As EventHandler
        Protected CancelationToken As CancellationTokenSource = New CancellationTokenSource

        Public Property ViewModelClon As ViewModelClon(Of Object)
            Get
                Return Me._ViewModelClon
            End Get
            Set
                Me._ViewModelClon = Value
                Modificado = False
            End Set
        End Property

        Protected WithEvents _ViewModelClon As ViewModelClon(Of Object)

        ''' <summary>
        ''' An empty property name marks the panel modified. Otherwise the name is looked up on the
        ''' panel's runtime type. A property tagged EvitarModificado never marks it, and one tagged
        ''' ModelProperty always does. An untagged property marks it only when UserControl itself
        ''' does not declare that name, so a "Width" change is ignored while a property declared
        ''' only in the subclass counts.
        ''' </summary>
        Protected Overridable Sub ViewModelClon_PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Handles _ViewModelClon.PropertyChanged
            If String.IsNullOrEmpty(e.PropertyName) Then
                Modificado = True
                Return
            End If

            Dim pi As PropertyInfo = MyClass.GetType().GetProperty(e.PropertyName)
            Dim esDeModelo As Boolean = pi.GetCustomAttribute(GetType(ModelProperty)) IsNot Nothing
            Dim evitarModificado As Boolean = pi.GetCustomAttribute(GetType(PanelBase.EvitarModificado)) IsNot Nothing
            Dim esDeUserControl As Boolean = GetType(UserControl).GetProperty(e.PropertyName) IsNot Nothing

            If Not evitarModificado Then
                If esDeModelo OrElse Not esDeUserControl Then
                    Modificado = True
                End If
            End If
        End Sub

        ''' <summary>
        ''' With esTwoWay the clone is a TwoWayViewModelClon. Either way the clone is made the
        ''' DataContext, so XAML bindings target the clone rather than the model.
        ''' </summary>
        Protected Sub EstablecerViewModel(modelo As Object, esTwoWay As Boolean)
            If esTwoWay Then
                Me.ViewModelClon = New TwoWayViewModelClon(Of Object)(modelo, Me)
            Else
                Me.ViewModelClon = New ViewModelClon(Of Object)(modelo, Me)
            End If
            MyClass.DataContext = Me.ViewModelClon
        End Sub

        ''' <summary>
        ''' Returns True whether or not a clone exists; CambiosGuardados is raised only after
        ''' SaveModel runs on an existing clone.
        ''' </summary>
        Public Overridable Function GuardarCambios() As Boolean
            If Me.ViewModelClon IsNot Nothing Then
                Me.ViewModelClon.SaveModel()
                RaiseEvent CambiosGuardados(Me, EventArgs.Empty)
                Return True
            Else
                Return True
            End If
        End Function

        ''' <summary>
        ''' Cancels the previous call's token first, so a new call supersedes it. The task yields
        ''' True, or ends cancelled if another call or OnClose cancels its token before it starts.
        ''' </summary>
        Public Overridable Async Function GuardarCambiosAsync() As Task(Of Boolean)
            CancelAndNewToken()
            Return Await Task.Run(Function() True, CancelationToken.Token)
        End Function

        ''' <summary>
        ''' Cancels only if not already cancelled, then always installs a fresh source, so later
        ''' reads of CancelationToken get an uncancelled token.
        ''' </summary>
        Protected Sub CancelAndNewToken()
            If Not CancelationToken.IsCancellationRequested Then
                CancelationToken.Cancel()
            End If
            CancelationToken = New CancellationTokenSource
        End Sub

        Public Property CerrarSinPreguntar As Boolean = False
        Public Property AcceptIconVisible As Boolean = True
        Public Property MostrarBtnCancelar As Boolean = True
        Public Property MostrarBtnAceptar As Boolean = True

        Private _BtnAceptarSoloCierra As Boolean = False
        Public Property BtnAceptarSoloCierra As Boolean
            Get
                Return _BtnAceptarSoloCierra
            End Get
            Set(value As Boolean)
                If value Then
                    AcceptIconVisible = False
                End If
                _BtnAceptarSoloCierra = value
            End Set
        End Property

        Public Property Titulo As String

        ''' <summary>
        ''' A titled panel starts marked modified; the parameterless constructor leaves the property
        ''' at its Boolean default, False.
        ''' </summary>
        Public Sub New(titulo As String)
            MyBase.New()
            Me.Titulo = titulo
            Me.Modificado = True
        End Sub

        Public Sub New()
            MyBase.New()
        End Sub

        Public Shared ReadOnly ModificadoProperty As DependencyProperty = DependencyProperty.Register(
            "Modificado",
            GetType(Boolean),
            GetType(PanelBase))

        Public Property Modificado As Boolean
            Get
                Return CBool(Me.GetValue(PanelBase.ModificadoProperty))
            End Get
            Set(value As Boolean)
                Me.SetValue(PanelBase.ModificadoProperty, value)
            End Set
        End Property

        Protected Sub PanelModificado(sender As Object, e As EventArgs)
            Modificado = True
        End Sub

        Public Overridable Sub OnClose()
            CancelAndNewToken()
        End Sub

        ''' <summary>
        ''' Delegates acceptance to the VentanaBase found among this panel's visual ancestors.
        ''' </summary>
        Protected Sub Aceptar()
            MyClass.VisualTreeAncestor(Of VentanaBase).OnAceptar()
        End Sub

        Public Sub Close()
            Window.GetWindow(Me).Close()
        End Sub

        Protected Class EvitarModificado
            Inherits Attribute
        End Class
    End Class
End Namespace
