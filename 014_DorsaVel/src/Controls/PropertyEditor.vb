Imports System.ComponentModel
Imports System.Reflection
Imports System.Windows.Controls
Imports DevExpress.Xpf.Bars
Imports ValmeZo
Imports ValmeZo.Language

Namespace Controls
    ''' <summary>
    ''' Editor of one property of an object (or, with no property, of a value of its own), shown in
    ''' an instance tree: its text or inline editor, the commands of its menu, and editing in a panel.
    ''' </summary>
    Public MustInherit Class PropertyEditor(Of T)
        Implements IPropertyEditor, INotifyPropertyChanged

        ''' <summary>
        ''' Nothing when the editor holds a value of its own instead of a property of Instance;
        ''' GetValue and SetValue then use _ValorPropio.
        ''' </summary>
        Public ReadOnly [Property] As PropertyInfo
        Public ReadOnly Instance As Object
        Public ReadOnly Node As InstanceNode
        Protected _EditView As ValueEditor
        Private _ValorPropio As Object

        Sub New(obj As Object)
            Me.New(Nothing, obj, Nothing)
        End Sub

        Sub New(obj As Object, node As InstanceNode)
            Me.New(Nothing, obj, node)
        End Sub

        Sub New(prop As PropertyInfo, obj As Object, node As InstanceNode)
            [Property] = prop
            Instance = obj
            Me.Node = node
            ' Without a property, the object passed in is itself the edited value.
            If prop Is Nothing Then _ValorPropio = obj
            EditCommand = New Comando(Literals.Modify, Sub() EditValue(), Nothing)
            ' Clear is enabled only while there is a value. RaiseValueChanged asks the command to
            ' re-check this after every change.
            ClearCommand = New Comando(Literals.Clear, Sub() SetValue(Nothing), Function() GetValue() IsNot Nothing)
        End Sub

        Public ReadOnly Property EditCommand As Comando
        Public ReadOnly Property ClearCommand As Comando

        Public ReadOnly Property EngineContext As EngineContext
            Get
                ' Nothing when the editor has no node.
                Return Node?.EngineContext
            End Get
        End Property

        Public Function GetValue() As Object Implements IPropertyEditor.GetValue
            Return If([Property] Is Nothing, _ValorPropio, [Property].GetValue(Instance))
        End Function

        Public Sub SetValue(value As Object)
            ' Both paths raise the change notices, so Value, Text and DisplayView refresh the same
            ' way whichever one stores the value.
            If [Property] Is Nothing Then _ValorPropio = value Else [Property].SetValue(Instance, value)
            RaiseValueChanged()
        End Sub

        Public ReadOnly Property Value As T
            Get
                ' For a value type T, a Nothing value converts to T's default, for example 0 for
                ' Integer.
                Return CType(GetValue(), T)
            End Get
        End Property

        Protected Overridable Sub RaiseValueChanged()
            RaisePropertyChanged(NameOf(Value))
            RaisePropertyChanged(NameOf(Text))
            ' DisplayView is rebuilt on each read, so announcing it is what replaces the shown
            ' element.
            RaisePropertyChanged(NameOf(DisplayView))
            ClearCommand.RaiseCanExecuteChanged()
        End Sub

#Region " Display and edit mode "
        ''' <summary>
        ''' Set only through its backing field, by BeginEditMode and EndEditMode, each of which also
        ''' announces DisplayView.
        ''' </summary>
        Public ReadOnly Property IsInEditMode As Boolean

        ''' <summary>Shows the inline editor, where AllowEditMode says so.</summary>
        Public Sub BeginEditMode()
            ' AllowEditMode returns Object, which CBool converts. The base returns False, so edit
            ' mode starts only in subclasses that override it.
            If CBool(AllowEditMode()) Then
                _IsInEditMode = True
                RaisePropertyChanged(NameOf(DisplayView))
            End If
        End Sub

        ''' <summary>
        ''' The base ignores acceptChanges and only leaves edit mode; overrides decide what
        ''' accepting means.
        ''' </summary>
        Friend Overridable Sub EndEditMode(acceptChanges As Boolean)
            _IsInEditMode = False
            RaisePropertyChanged(NameOf(DisplayView))
        End Sub

        Protected Sub OnEditorLostFocus(sender As Object, e As RoutedEventArgs)
            ' Losing focus counts as accepting the edit.
            EndEditMode(True)
        End Sub

        Public ReadOnly Property DisplayView As FrameworkElement
            Get
                Return GetDisplayView()
            End Get
        End Property

        Protected Overridable Function GetDisplayView() As FrameworkElement
            ' A new TextBlock on every call, showing DisplayText.
            Return New TextBlock With {.Text = DisplayText()}
        End Function

        Public Overridable Function AllowEditMode() As Object
            Return False
        End Function

        Public Overridable Function DisplayText() As String
            Return GetValue()?.ToString
        End Function

        Public ReadOnly Property Text As String Implements IPropertyEditor.Text
            Get
                Return DisplayText()
            End Get
        End Property
#End Region

#Region " Commands "
        ''' <summary>Edits the value in a panel; Nothing from the panel leaves it as it is.</summary>
        Public Overridable Function ShowEditor(t As Type) As Object Implements IPropertyEditor.ShowEditor
            ' The property name is Nothing when the editor holds its own value.
            Return Paneles.PanelEditValue.Show(t, Value, [Property]?.Name)
        End Function

        Public Sub EditValue()
            Dim nuevo = ShowEditor(GetType(T))
            ' Because Nothing means the panel left the value unchanged, the panel cannot clear it;
            ' ClearCommand does that.
            If nuevo IsNot Nothing Then SetValue(nuevo)
        End Sub

        Public Overridable Sub OnDoubleClick() Implements IPropertyEditor.OnDoubleClick
            EditValue()
        End Sub

        Public Overridable Function Commands() As IEnumerable(Of Comando)
            Return {EditCommand, ClearCommand}
        End Function

        Public ReadOnly Property Actions As IEnumerable(Of BarItem) Implements IPropertyEditor.Actions
            Get
                ' Menu items are built anew from Commands on each read, so overrides of Commands
                ' show up here.
                Return Commands().CreateBarItems()
            End Get
        End Property
#End Region

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(name As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(name))
        End Sub

    End Class

    ''' <summary>Tree node of an object instance, in the engine context its values are used in.</summary>
    Public Class InstanceNode
        Inherits Nodo

        Public ReadOnly Instance As Object
        Public Property EngineContext As EngineContext
        Public Property DisplayMode As InstanceNodeDisplayModes

        Public Sub New(instance As Object, engineContext As EngineContext)
            Me.Instance = instance
            Me.EngineContext = engineContext
            ' The label is the instance's text, or Nothing when there is no instance.
            Texto = instance?.ToString
        End Sub
    End Class

    ''' <summary>
    ''' Editor of one value of ValueType: a check box for Boolean, a list for an enum, else a text
    ''' box whose text is converted to the type.
    ''' </summary>
    Public Class ValueEditor
        Inherits ContentControl

        Public Shared ReadOnly ValueProperty As DependencyProperty = DependencyProperty.Register("Value", GetType(Object), GetType(ValueEditor),
            New FrameworkPropertyMetadata(Nothing, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, Sub(d, e) CType(d, ValueEditor).MostrarValor()))
        Public Shared ReadOnly ValueTypeProperty As DependencyProperty = DependencyProperty.Register("ValueType", GetType(Type), GetType(ValueEditor),
            New PropertyMetadata(Nothing, Sub(d, e) CType(d, ValueEditor).CrearEditor()))

        Private Actualizando As Boolean

        Public Property Value As Object
            Get
                Return GetValue(ValueProperty)
            End Get
            Set(value As Object)
                SetValue(ValueProperty, value)
            End Set
        End Property

        Public Property ValueType As Type
            Get
                Return CType(GetValue(ValueTypeProperty), Type)
            End Get
            Set(value As Type)
                SetValue(ValueTypeProperty, value)
            End Set
        End Property

        Private Function Tipo() As Type
            ' The type is ValueType if it is set, else the type of the current Value, else String.
            ' Nullable types are unwrapped, so Integer? is edited as Integer.
            Dim t = If(ValueType, If(Value?.GetType, GetType(String)))
            Return If(Nullable.GetUnderlyingType(t), t)
        End Function

        ''' <summary>
        ''' Runs again on each ValueType change and replaces Content with a new editor, so handlers
        ''' on the old editor go with it.
        ''' </summary>
        Private Sub CrearEditor()
            Dim t = Tipo()
            If t Is GetType(Boolean) Then
                Dim check As New CheckBox
                ' An indeterminate check box (IsChecked Nothing) reads as False.
                AddHandler check.Click, Sub() Leer(check.IsChecked = True)
                Content = check
            ElseIf t.IsEnum Then
                Dim combo As New ComboBox With {.ItemsSource = [Enum].GetValues(t)}
                AddHandler combo.SelectionChanged, Sub() Leer(combo.SelectedItem)
                Content = combo
            Else
                Dim box As New TextBox
                AddHandler box.TextChanged, Sub()
                                                Try
                                                    ' Empty text means Nothing for reference types. For
                                                    ' value types, converting "" fails and the border
                                                    ' turns red. Parsing uses the current culture, so
                                                    ' "1,5" reads as 1.5 where the comma is the decimal
                                                    ' separator. A failed parse leaves Value as it was.
                                                    Leer(If(box.Text = "" AndAlso Not t.IsValueType, Nothing, Convert.ChangeType(box.Text, t, Globalization.CultureInfo.CurrentCulture)))
                                                    ' Clearing the local value restores whatever border
                                                    ' the style gives, instead of fixing a colour.
                                                    box.ClearValue(Control.BorderBrushProperty)
                                                Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                                                    box.BorderBrush = Brushes.Red
                                                End Try
                                            End Sub
                Content = box
            End If
            MostrarValor()
        End Sub

        Private Sub Leer(v As Object)
            If Actualizando Then Exit Sub
            ' Setting Value fires MostrarValor. Without the flag it would rewrite the editor while
            ' the user is typing in it.
            Actualizando = True
            Value = v
            Actualizando = False
        End Sub

        Private Sub MostrarValor()
            If Actualizando Then Exit Sub
            ' A Value set before any ValueType builds the editor from the value's type.
            ' CrearEditor then shows the value itself.
            If Content Is Nothing Then CrearEditor() : Exit Sub
            Actualizando = True
            If TypeOf Content Is CheckBox Then
                ' Anything other than True, including Nothing, shows unchecked.
                CType(Content, CheckBox).IsChecked = Equals(Value, True)
            ElseIf TypeOf Content Is ComboBox Then
                CType(Content, ComboBox).SelectedItem = Value
            Else
                ' Nothing shows as empty text.
                CType(Content, TextBox).Text = Convert.ToString(Value, Globalization.CultureInfo.CurrentCulture)
            End If
            Actualizando = False
        End Sub

    End Class
End Namespace
