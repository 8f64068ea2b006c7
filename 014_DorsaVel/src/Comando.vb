' Wraps delegates in a WPF ICommand that also reports its enabled and checked state through
' PropertyChanged. CanExecute runs the predicate, caches the answer as IsEnabled and raises a
' change only when it flips, and re-evaluates IsCheckedFunction on every call. Execute goes
' through CanExecute first, runs the action under a wait cursor and shows any exception through
' UserInteraction.Box instead of letting it escape. Constructors chain into two forms: an action
' with an optional predicate, or a group whose enablement comes from its sub-commands. Shared
' instances supply a process-start command and fixed disabled and enabled no-op commands.
Option Explicit On
Option Infer On
Option Strict On

Imports ValmeZo
Imports Sydadex.Sql
Imports System.Resources
Imports System.Windows.Input
Imports System.Windows.Media

Public Class Comando : Implements System.Windows.Input.ICommand, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' The parameter is tried as a Uri, then as an IFileLocation, and otherwise its ToString text
    ''' goes to ProcessStart. Nothing does nothing. There is no predicate, so the command is always
    ''' enabled.
    ''' </summary>
    Public Shared ReadOnly ProcessStartCommand As New Comando(
        Sub(obj)
            If TypeOf obj Is Uri Then
                CType(obj, Uri).Start
            ElseIf TypeOf obj Is IFileLocation Then
                CType(obj, IFileLocation).Start
            ElseIf obj IsNot Nothing Then
                Dim path = obj.ToString
                If path IsNot Nothing Then ProcessStart(path)
            End If
        End Sub)

    ''' <summary>
    ''' Both placeholders do nothing when run. This one's predicate always returns False, so Execute
    ''' never calls its action and IsEnabled stays False.
    ''' </summary>
    Public Shared ReadOnly ComandoDeshabilitado As New Comando(
        Sub()
        End Sub,
        Function() False)

    Public Shared ReadOnly ComandoHabilitado As New Comando(
        Sub()
        End Sub,
        Function() True)

    ''' <summary>
    ''' _Execute is set by every constructor chain, and a null action is rejected. _CanExecute may
    ''' stay Nothing, which means always enabled.
    ''' </summary>
    Private ReadOnly _Execute As Action(Of Object), _CanExecute As Predicate(Of Object)

    Public ReadOnly DataContext As Object
    Public ReadOnly BindingPath, BindingParameter As String
    Public ReadOnly IsCheckedFunction As Predicate(Of Object)

    Public Property Name As String
    ''' <summary>
    ''' Defaults to an empty array, so a group built without sub-commands enumerates nothing.
    ''' </summary>
    Public Property SubComandos As IEnumerable(Of Comando) = {}
    Public Property SubComandTemplate As Func(Of Object, Comando)
    Public Property ItemsSource As System.Collections.IEnumerable
    Public Property Icono As ImageSource
    Public Property BindVisibility As Boolean

    ReadOnly Property IsCheckable As Boolean
        Get
            Return DataContext IsNot Nothing OrElse IsCheckedFunction IsNot Nothing
        End Get
    End Property

    ''' <summary>
    ''' Returns the value cached by the last CanExecute call, so it reads False until CanExecute has
    ''' run once.
    ''' </summary>
    Public ReadOnly Property IsEnabled As Boolean
        Get
            Return _LastCanExecute
        End Get
    End Property
    Public ReadOnly Property IsChecked As Boolean
        Get
            Return _IsChecked
        End Get
    End Property
    ''' <summary>
    ''' Chains to the action constructor without a predicate, so a context-bound command is always
    ''' enabled.
    ''' </summary>
    Public Sub New(context As Object, name As String, execute As Action(Of Object))
        Me.New(name, execute)
        DataContext = context
    End Sub
    Public Sub New(dataContext As Object, bindingPath As String, bindingParameter As Object, name As String, execute As Action(Of Object))
        MyClass.New(dataContext, name, execute)
        Me.BindingPath = bindingPath
        Me.BindingParameter = CStr(bindingParameter)
    End Sub

    Public Sub New(name As String, execute As Action(Of Object), Optional canExecute As Predicate(Of Object) = Nothing)
        If execute Is Nothing Then Throw New ArgumentNullException(NameOf(execute), "execute is null.")
        Me.Name = name
        _Execute = execute
        _CanExecute = canExecute
    End Sub
    ''' <summary>
    ''' Replaces the sub-command predicate that the chained constructor set up.
    ''' </summary>
    Public Sub New(name As String, canExecute As Predicate(Of Object), subCommands As IEnumerable(Of Comando))
        Me.New(name, subCommands)
        _CanExecute = canExecute
    End Sub
    Public Sub New(name As String, subCommands As IEnumerable(Of Comando))
        If subCommands Is Nothing Then Throw New ArgumentNullException(NameOf(subCommands), "subCommands is null.")
        Me.Name = name
        Me.SubComandos = subCommands
        ' Group commands have no action of their own. The predicate reads SubComandos when it is
        ' called, so it sees later reassignments. It is true when at least one non-null child can
        ' execute with Nothing. An empty collection gives False. Each child's own IsEnabled is
        ' refreshed as a side effect.
        _Execute = Sub()
                   End Sub
        _CanExecute = Function() _
                      Me.SubComandos.Any(Function(c) c IsNot Nothing AndAlso c.CanExecute(Nothing))
    End Sub

    Public Sub New(name As String,
                   isCheckedFunction As Predicate(Of Object),
                   action As Action(Of Object),
                   canExecute As Predicate(Of Object))

        Me.New(name, action, canExecute)
        Me.IsCheckedFunction = isCheckedFunction
    End Sub

    Public Sub New(execute As Action(Of Object), canExecute As Predicate(Of Object))
        Me.New(String.Empty, execute, canExecute)
    End Sub

    Public Sub New(execute As Action(Of Object))
        Me.New(String.Empty, execute)
    End Sub

    Public Function CanExecute(parameter As Object) As Boolean Implements System.Windows.Input.ICommand.CanExecute
        ' With no predicate the result is True. On the first call _LastCanExecute goes from False
        ' to True and IsEnabled is announced. Later True results announce nothing.
        Dim presult = (_CanExecute Is Nothing OrElse _CanExecute(parameter))
        If presult <> _LastCanExecute Then
            _LastCanExecute = presult
            RaisePropertyChanged(NameOf(IsEnabled))
        End If

        ' IsChecked is recomputed and announced on every call, even when its value has not
        ' changed.
        If IsCheckedFunction IsNot Nothing Then
            _IsChecked = IsCheckedFunction(parameter)
            RaisePropertyChanged(NameOf(IsChecked))
        End If

        Return _LastCanExecute
    End Function

    Private _LastCanExecute,
            _IsChecked As Boolean
    Private _UpdatingIsEnabled As Boolean = True
    Public Event CanExecuteChanged As EventHandler Implements System.Windows.Input.ICommand.CanExecuteChanged

    Public Sub Execute()
        Execute(Nothing)
    End Sub

    Public Sub Execute(parameter As Object) Implements System.Windows.Input.ICommand.Execute
        ' A disabled command returns silently without running the action.
        If CanExecute(parameter) Then
            Mouse.OverrideCursor = Cursors.Wait
            Try
                _Execute(parameter)
            Catch e As SydadexException
                UserInteraction.Box(e)
            Catch e As Exception
                UserInteraction.Box(Language.Literals.AnUnexpectedErrorOccurredDuringThisCommandExecution, e)
            End Try
            ' The cursor is cleared only if it is still the wait cursor, so a cursor the action
            ' set itself is kept.
            If Mouse.OverrideCursor Is Cursors.Wait Then Mouse.OverrideCursor = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Listeners re-query on their own. Under CurrentDomain.IsTesting, CanExecute is called here so
    ''' IsEnabled and IsChecked refresh without any UI.
    ''' </summary>
    Public Sub RaiseCanExecuteChanged()
        RaiseEvent CanExecuteChanged(Me, Nothing)
        If CurrentDomain.IsTesting Then
            CanExecute(Nothing)
        End If
    End Sub

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Private Sub RaisePropertyChanged(<System.Runtime.CompilerServices.CallerMemberName> Optional propertyName As String = Nothing)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

End Class
