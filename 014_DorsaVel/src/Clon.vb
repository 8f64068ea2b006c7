Imports System.ComponentModel
Imports System.Dynamic
Imports System.Reflection

''' <summary>
''' Marks a property of a view (a panel or control) that mirrors the property of the same name of
''' its model, for ViewModelClon.
''' </summary>
<AttributeUsage(AttributeTargets.Property)>
Public Class ModelProperty
    Inherits Attribute
End Class

''' <summary>
''' Data context that stands for a view: XAML binds "Clon.X" to the view's X, and the view's own
''' properties are also bindable by name; a change made through a binding is announced by name.
''' NotifySomePropertiesMightHaveChanged refreshes every binding after the code changed the view.
''' </summary>
Public Class Clon
    Inherits DynamicObject
    Implements INotifyPropertyChanged

    Private ReadOnly View As Object

    Public Sub New(view As Object)
        Me.View = view
    End Sub

    Public ReadOnly Property Clon As Object
        Get
            Return View
        End Get
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Sub OnPropertyChanged(name As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(name))
    End Sub

    Public Sub NotifySomePropertiesMightHaveChanged()
        OnPropertyChanged(String.Empty)
    End Sub

    ''' <summary>Runs an action on another thread, then refreshes the bindings.</summary>
    Public Async Function RunTask(action As Action) As Threading.Tasks.Task
        Await Threading.Tasks.Task.Run(action)
        NotifySomePropertiesMightHaveChanged()
    End Function

    Protected Function ViewProperty(name As String) As PropertyInfo
        Return View.GetType.GetProperty(name, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.FlattenHierarchy)
    End Function

    Public Overrides Function TryGetMember(binder As GetMemberBinder, ByRef result As Object) As Boolean
        Dim p = ViewProperty(binder.Name)
        If p Is Nothing Then Return False
        result = p.GetValue(View)
        Return True
    End Function

    Public Overrides Function TrySetMember(binder As SetMemberBinder, value As Object) As Boolean
        Dim p = ViewProperty(binder.Name)
        If p Is Nothing OrElse Not p.CanWrite Then Return False
        p.SetValue(View, value)
        OnViewPropertyChanged(p)
        OnPropertyChanged(binder.Name)
        Return True
    End Function

    Protected Overridable Sub OnViewPropertyChanged(p As PropertyInfo)
    End Sub

    Public Overrides Function GetDynamicMemberNames() As IEnumerable(Of String)
        Return View.GetType.GetProperties.Select(Function(p) p.Name)
    End Function

End Class

''' <summary>
''' Clon of a view whose ModelProperty properties start with the model's values; SaveModel writes
''' them back to the model.
''' </summary>
Public Class ViewModelClon(Of T)
    Inherits Clon
    Implements IViewModel

    Public ReadOnly Model As T

    Public Sub New(model As T, view As Object)
        MyBase.New(view)
        Me.Model = model
        LoadModel()
    End Sub

    ''' <summary>Sets the view's ModelProperty properties from the model again.</summary>
    Public Sub LoadModel() Implements IViewModel.LoadModel
        For Each p In ModelProperties()
            Dim mp = ModelPropertyOf(p)
            If mp IsNot Nothing AndAlso mp.CanRead AndAlso p.CanWrite Then p.SetValue(Clon, mp.GetValue(Model))
        Next
        NotifySomePropertiesMightHaveChanged()
    End Sub

    Protected Function ModelProperties() As IEnumerable(Of PropertyInfo)
        Return Clon.GetType.GetProperties.Where(Function(p) p.GetCustomAttribute(GetType(ModelProperty)) IsNot Nothing)
    End Function

    Protected Function ModelPropertyOf(p As PropertyInfo) As PropertyInfo
        If Model Is Nothing Then Return Nothing
        Return Model.GetType.GetProperty(p.Name)
    End Function

    Protected Sub SaveProperty(p As PropertyInfo)
        Dim mp = ModelPropertyOf(p)
        If mp IsNot Nothing AndAlso mp.CanWrite Then mp.SetValue(Model, p.GetValue(Clon))
    End Sub

    Public Sub SaveModel() Implements IViewModel.SaveModel
        For Each p In ModelProperties()
            SaveProperty(p)
        Next
    End Sub

End Class

''' <summary>ViewModelClon that writes the ModelProperty values to the model after each change.</summary>
Public Class TwoWayViewModelClon(Of T)
    Inherits ViewModelClon(Of T)

    Public Sub New(model As T, view As Object)
        MyBase.New(model, view)
    End Sub

    Protected Overrides Sub OnViewPropertyChanged(p As PropertyInfo)
        SaveModel()
    End Sub

End Class
