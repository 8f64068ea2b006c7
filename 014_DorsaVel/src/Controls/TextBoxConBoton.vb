Imports System.Windows.Controls

Namespace Controls
    ''' <summary>
    ''' Text box with a button at its right that runs ButtonCommand (or Command) on the text. Value
    ''' is the object the text stands for, shown through DisplayMemberPath.
    ''' </summary>
    Public Class TextBoxConBoton
        Inherits TextBox

        ''' <summary>
        ''' Value binds two-way by default, and every change to it runs ValueChanged, which rewrites
        ''' Text from the new Value unless IsUpdatingValueFromText is set.
        ''' </summary>
        Public Shared ReadOnly ValueProperty As DependencyProperty = DependencyProperty.Register("Value", GetType(Object), GetType(TextBoxConBoton),
            New FrameworkPropertyMetadata(Nothing, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, AddressOf ValueChanged))
        ''' <summary>
        ''' DisplayMemberPath shares the ValueChanged callback, so changing the path redraws the
        ''' current Value at once. For example, a Value with a Name property and the path "Name"
        ''' shows that Name.
        ''' </summary>
        Public Shared ReadOnly DisplayMemberPathProperty As DependencyProperty = DependencyProperty.Register("DisplayMemberPath", GetType(String), GetType(TextBoxConBoton),
            New FrameworkPropertyMetadata(Nothing, AddressOf ValueChanged))
        Public Shared ReadOnly CommandProperty As DependencyProperty = DependencyProperty.Register("Command", GetType(ICommand), GetType(TextBoxConBoton))

        ''' <summary>True while Value is being set from the typed text, so the text is not rewritten.</summary>
        Protected IsUpdatingValueFromText As Boolean

        ''' <summary>
        ''' The constructor replaces the template with a DockPanel that holds the button and a
        ''' ScrollViewer named PART_ContentHost. A TextBox hosts its editable text in the part with
        ''' that name, so renaming it would leave the text unseen.
        ''' </summary>
        Public Sub New()
            Dim panel As New FrameworkElementFactory(GetType(DockPanel))
            Dim boton As New FrameworkElementFactory(GetType(Button))
            boton.SetValue(DockPanel.DockProperty, Dock.Right)
            boton.SetValue(ContentControl.ContentProperty, "...")
            ' The click handler is attached through the factory, so every control built from this
            ' template runs EjecutarBoton on its own instance.
            boton.AddHandler(Button.ClickEvent, New RoutedEventHandler(Sub() EjecutarBoton()))
            Dim host As New FrameworkElementFactory(GetType(ScrollViewer), "PART_ContentHost")
            ' The button is appended before the host, so the DockPanel docks it right first and
            ' the host, as the last child, fills the remaining width.
            panel.AppendChild(boton)
            panel.AppendChild(host)
            Template = New ControlTemplate(GetType(TextBoxConBoton)) With {.VisualTree = panel}
        End Sub

        Public Property Value As Object
            Get
                Return GetValue(ValueProperty)
            End Get
            Set(value As Object)
                SetValue(ValueProperty, value)
            End Set
        End Property

        Public Property DisplayMemberPath As String
            Get
                Return CStr(GetValue(DisplayMemberPathProperty))
            End Get
            Set(value As String)
                SetValue(DisplayMemberPathProperty, value)
            End Set
        End Property

        Public Property Command As ICommand
            Get
                Return CType(GetValue(CommandProperty), ICommand)
            End Get
            Set(value As ICommand)
                SetValue(CommandProperty, value)
            End Set
        End Property

        ''' <summary>
        ''' ButtonCommand is a plain property, not a dependency property, so it cannot be bound.
        ''' When it is set, it takes precedence over Command.
        ''' </summary>
        Public Property ButtonCommand As ICommand

        Private Sub EjecutarBoton()
            Dim c = If(ButtonCommand, Command)
            ' The current Text is the parameter of both CanExecute and Execute. Nothing runs when
            ' neither command is set or CanExecute returns False.
            If c IsNot Nothing AndAlso c.CanExecute(Text) Then c.Execute(Text)
        End Sub

        Protected Shared Sub ValueChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)
            Dim t = CType(d, TextBoxConBoton)
            ' Without this guard, setting Value from typed text would overwrite the text being
            ' typed with the Value's own text.
            If Not t.IsUpdatingValueFromText Then t.Text = t.TextoDelValue()
        End Sub

        ''' <summary>Text of Value: its DisplayMemberPath property, or the value itself.</summary>
        Protected Overridable Function TextoDelValue() As String
            If Value Is Nothing Then Return String.Empty
            If String.IsNullOrEmpty(DisplayMemberPath) Then Return Value.ToString
            ' Only one property name is looked up, by reflection on the runtime type. If no public
            ' property has that name, or its value is Nothing, the result is Nothing and Text is
            ' set to Nothing.
            Return Value.GetType.GetProperty(DisplayMemberPath)?.GetValue(Value)?.ToString
        End Function

    End Class
End Namespace
