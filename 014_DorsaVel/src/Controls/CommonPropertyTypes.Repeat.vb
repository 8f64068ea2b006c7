' Provides the property-grid editors for strings, URIs, boxed value types, booleans, engine
' actions, cultures and queries. The generic base shows a single ValueEditor while in edit mode.
' It loads that control lazily from a XAML resource dictionary and binds it to the editor
' instance. Ending edit mode writes the control's value back through SetValue on accept, or resets
' the control from GetValue on cancel, before the base finishes. The EngineAction, CultureInfo and
' query editors derive straight from PropertyEditor, build their own commands in every
' constructor, and re-query command availability whenever the value changes.
Imports System.Reflection
Imports System.Windows
Imports ValmeZo
Imports TelvoVio
Imports Sydadex.Sql
Imports DorsaVel.Paneles

Namespace Controls
    Public MustInherit Class CommonPropertyTypesEditor(Of T)
        Inherits PropertyEditor(Of T)

        Sub New(ByVal obj As Object)
            MyBase.new(obj)
        End Sub

        Sub New(ByVal obj As Object, ByVal node As InstanceNode)
            MyBase.new(obj, node)
        End Sub

        Sub New(ByVal prop As System.Reflection.PropertyInfo, ByVal obj As Object, ByVal node As InstanceNode)
            MyBase.New(prop, obj, node)
        End Sub

        ''' <summary>
        ''' The copy happens before the base call so that it runs while IsInEditMode still holds.
        ''' Accepting commits the control's value; cancelling discards the typed text by overwriting
        ''' the control with the stored value.
        ''' </summary>
        Friend Overrides Sub EndEditMode(ByVal acceptChanges As Boolean)

            If IsInEditMode Then
                If acceptChanges Then
                    SetValue(_EditView.Value)
                Else
                    _EditView.Value = GetValue()
                End If
            End If
            MyBase.EndEditMode(acceptChanges)
        End Sub

        ''' <summary>
        ''' Builds the edit control only once per editor and reuses it afterwards, so the LostFocus
        ''' handler is attached a single time. Setting DataContext to Me makes the template's
        ''' bindings resolve against this editor, and ApplyTemplate builds the template parts before
        ''' the control is first shown.
        ''' </summary>
        Private Function GetEditor() As ValueEditor
            If _EditView Is Nothing Then
                Dim resources = New ResourceDictionary() With {.Source = New Uri("pack://application:,,,/DorsaVel;component/Controls/PropertyEditors/CommonPropertyTypesViews.xaml", UriKind.Absolute)}
                _EditView = DirectCast(resources.Item("propertyEditModeView"), ValueEditor)
                AddHandler _EditView.LostFocus, AddressOf OnEditorLostFocus
                _EditView.DataContext = Me
                _EditView.ApplyTemplate()
            End If
            Return _EditView
        End Function

        ''' <summary>
        ''' Outside edit mode the base class supplies the read-only view, so the ValueEditor is only
        ''' ever created for an editor that actually enters edit mode.
        ''' </summary>
        Protected Overrides Function GetDisplayView() As System.Windows.FrameworkElement
            If IsInEditMode Then
                Return GetEditor()
            Else
                Return MyBase.GetDisplayView()
            End If
        End Function

        ''' <summary>
        ''' Inline editing is allowed for every type handled by this base; BooleanPropertyEditor
        ''' overrides this to turn it off.
        ''' </summary>
        Overrides Function AllowEditMode() As Object
            Return True
        End Function

        ''' <summary>
        ''' Opens the generic value panel for type t with the current value. [Property] is Nothing
        ''' when the editor was built without a PropertyInfo, and in that case the panel receives
        ''' Nothing as the name.
        ''' </summary>
        Public Overrides Function ShowEditor(ByVal t As Type) As Object
            Return PanelEditValue.Show(t, Value, [Property]?.Name)
        End Function

        Public Overrides Sub OnDoubleClick()
            EditValue()
        End Sub

        ''' <summary>
        ''' Exposes editing and clearing, in that order.
        ''' </summary>
        Public Overrides Function Commands() As IEnumerable(Of Comando)
            Return {EditCommand, ClearCommand}
        End Function
    End Class

    ''' <summary>
    ''' Adds nothing beyond its constructors; editing behaviour comes entirely from
    ''' CommonPropertyTypesEditor.
    ''' </summary>
    Public Class StringPropertyEditor
        Inherits CommonPropertyTypesEditor(Of String)
        Sub New(ByVal obj As Object)
            MyBase.New(obj)
        End Sub

        Sub New(ByVal obj As Object, ByVal node As InstanceNode)
            MyBase.New(obj, node)
        End Sub

        Public Sub New(ByVal prop As PropertyInfo, ByVal obj As Object, ByVal node As InstanceNode)
            MyBase.New(prop, obj, node)
        End Sub
    End Class

    Public Class UriPropertyEditor
        Inherits CommonPropertyTypesEditor(Of Uri)

        Sub New(ByVal obj As Object)
            MyBase.new(obj)
        End Sub

        Sub New(ByVal obj As Object, ByVal node As InstanceNode)
            MyBase.new(obj, node)
        End Sub

        Public Sub New(ByVal prop As PropertyInfo, ByVal obj As Object, ByVal node As InstanceNode)
            MyBase.New(prop, obj, node)
        End Sub

    End Class

    ''' <summary>
    ''' Uses ValueType as T, so one editor serves any boxed value type, such as numbers or dates.
    ''' </summary>
    Public Class ValueTypePropertyEditor
        Inherits CommonPropertyTypesEditor(Of ValueType)

        Sub New(ByVal obj As Object)
            MyBase.new(obj)
        End Sub

        Sub New(ByVal obj As Object, ByVal node As InstanceNode)
            MyBase.new(obj, node)
        End Sub

        Public Sub New(ByVal prop As PropertyInfo, ByVal obj As Object, ByVal node As InstanceNode)
            MyBase.New(prop, obj, node)
        End Sub

    End Class

    Public Class BooleanPropertyEditor
        Inherits CommonPropertyTypesEditor(Of Boolean)

        Sub New(ByVal obj As Object)
            MyBase.new(obj)
        End Sub

        Sub New(ByVal obj As Object, ByVal node As InstanceNode)
            MyBase.new(obj, node)
        End Sub

        Public Sub New(ByVal prop As PropertyInfo, ByVal obj As Object, ByVal node As InstanceNode)
            MyBase.New(prop, obj, node)
        End Sub

        ''' <summary>
        ''' Booleans are never edited inline; the only way to change them here is the double-click
        ''' toggle.
        ''' </summary>
        Public Overrides Function AllowEditMode() As Object
            Return False
        End Function

        ''' <summary>
        ''' Flips the stored value on each double click: True becomes False and False becomes True.
        ''' </summary>
        Public Overrides Sub OnDoubleClick()
            SetValue(Not Value)
        End Sub

        Public Overrides Function DisplayText() As String
            ' The value is shown in its SydadexSerialize form rather than through ToString.
            Return Value.SydadexSerialize
        End Function

    End Class

    ''' <summary>
    ''' Holds an EngineAction chosen by its concrete type. A new one is created only through the
    ''' "Nuevo" command, which is enabled only while no action is set.
    ''' </summary>
    Public Class EngineActionPropertyEditor
        Inherits PropertyEditor(Of EngineAction)

#Region " constructores "

        Sub New(ByVal obj As Object)
            MyBase.new(obj)

            ' Every constructor builds the same command; its CanExecute test keeps "Nuevo"
            ' disabled once a value exists, so an existing action is never silently replaced.
            NewCommand = New Comando("Nuevo",
                                       Sub() NewAction(),
                                       Function() GetValue() Is Nothing)
        End Sub

        Sub New(ByVal obj As Object, ByVal node As InstanceNode)
            MyBase.new(obj, node)

            NewCommand = New Comando("Nuevo",
                                       Sub() NewAction(),
                                       Function() GetValue() Is Nothing)
        End Sub

        Public Sub New(ByVal prop As PropertyInfo, ByVal obj As Object, ByVal node As InstanceNode)
            MyBase.New(prop, obj, node)

            NewCommand = New Comando("Nuevo",
                                       Sub() NewAction(),
                                       Function() GetValue() Is Nothing)
        End Sub

#End Region

        Public Overrides Function ShowEditor(ByVal t As System.Type) As Object
            Return PanelEditValue.Show(t, Value, [Property]?.Name)
        End Function

        ''' <summary>
        ''' When SelectJobType returns Nothing the current value stays untouched. Otherwise an
        ''' instance of the chosen type is built through InvokeConstructor and stored.
        ''' </summary>
        Private Sub NewAction()
            Dim t = PanelNewJob.SelectJobType()
            If t IsNot Nothing Then SetValue(t.InvokeConstructor)
        End Sub

        Public Overrides Function Commands() As IEnumerable(Of Comando)
            Return {NewCommand, ClearCommand}
        End Function

        ''' <summary>
        ''' After each value change, CanExecute is re-queried so that "Nuevo" greys out when an
        ''' action is set and comes back after Clear.
        ''' </summary>
        Protected Overrides Sub RaiseValueChanged()
            MyBase.RaiseValueChanged()
            NewCommand.RaiseCanExecuteChanged()
        End Sub

        ''' <summary>
        ''' Double click deliberately does nothing for this editor.
        ''' </summary>
        Public Overrides Sub OnDoubleClick()
        End Sub


        ''' <summary>
        ''' Shows the action's type, through SDLOrName, rather than its contents; an empty property
        ''' shows no text.
        ''' </summary>
        Public Overrides Function DisplayText() As String
            Dim v = GetValue()
            If v Is Nothing Then Return Nothing

            Return v.GetType.SDLOrName
        End Function

    End Class

    Public Class CultureInfoPropertyEditor
        Inherits PropertyEditor(Of Globalization.CultureInfo)

#Region " constructores "
        Sub New(ByVal obj As Object)
            MyBase.new(obj)
            ' The command labels take the cultures' DisplayName at construction time, so they
            ' reflect the UI culture current when the editor was created. Passing Nothing as the
            ' CanExecute argument leaves both commands with no enabling condition.
            SetInvariantCommand = New Comando(String.Format("Establecer {0}", Globalization.CultureInfo.InvariantCulture.DisplayName), Sub() SetValue(Globalization.CultureInfo.InvariantCulture), Nothing)
            SetUICommand = New Comando(String.Format("Establecer {0}", Globalization.CultureInfo.CurrentUICulture.DisplayName), Sub() SetValue(Globalization.CultureInfo.CurrentUICulture), Nothing)
        End Sub

        Sub New(ByVal obj As Object, ByVal node As InstanceNode)
            MyBase.New(obj, node)
            SetInvariantCommand = New Comando(String.Format("Establecer {0}", Globalization.CultureInfo.InvariantCulture.DisplayName), Sub() SetValue(Globalization.CultureInfo.InvariantCulture), Nothing)
            SetUICommand = New Comando(String.Format("Establecer {0}", Globalization.CultureInfo.CurrentUICulture.DisplayName), Sub() SetValue(Globalization.CultureInfo.CurrentUICulture), Nothing)
        End Sub

        Public Sub New(ByVal prop As PropertyInfo, ByVal obj As Object, ByVal node As InstanceNode)
            MyBase.New(prop, obj, node)
            SetInvariantCommand = New Comando(String.Format("Establecer {0}", Globalization.CultureInfo.InvariantCulture.DisplayName), Sub() SetValue(Globalization.CultureInfo.InvariantCulture), Nothing)
            SetUICommand = New Comando(String.Format("Establecer {0}", Globalization.CultureInfo.CurrentUICulture.DisplayName), Sub() SetValue(Globalization.CultureInfo.CurrentUICulture), Nothing)
        End Sub

#End Region

        ''' <summary>
        ''' Cultures have no editing panel; the value changes only through the two culture commands
        ''' or Clear.
        ''' </summary>
        Public Overrides Function ShowEditor(ByVal t As System.Type) As Object
            Return Nothing
        End Function

        Public Overrides Function Commands() As IEnumerable(Of Comando)
            Return {SetInvariantCommand, SetUICommand, ClearCommand}
        End Function

        Public Overrides Function DisplayText() As String
            ' Shows the culture's DisplayName, or nothing when no culture is set.
            Return Value?.DisplayName
        End Function

    End Class

    Public Class ISydadexConsultaPropertyEditor
        Inherits PropertyEditor(Of ISydadexConsulta)

#Region " constructores "

        Sub New(ByVal obj As Object)
            MyBase.new(obj)

            ' Shows the query's results using the node's engine connection. It is enabled only
            ' while a query is set, and RaiseValueChanged keeps that state current.
            ShowValuesCommand = New Comando("Ver valores",
                                   Sub() PanelValores.Mostrar(Node.EngineContext.Connection, Value?.SydadexSql),
                                   Function() Value IsNot Nothing)
        End Sub

        Sub New(ByVal obj As Object, ByVal node As InstanceNode)
            MyBase.new(obj, node)

            ShowValuesCommand = New Comando("Ver valores",
                                   Sub() PanelValores.Mostrar(Me.Node.EngineContext.Connection, Value?.SydadexSql),
                                   Function() Value IsNot Nothing)
        End Sub

        Public Sub New(ByVal prop As PropertyInfo, ByVal obj As Object, ByVal node As InstanceNode)
            MyBase.New(prop, obj, node)

            ShowValuesCommand = New Comando("Ver valores",
                               Sub() PanelValores.Mostrar(Me.Node.EngineContext.Connection, Value?.SydadexSql),
                               Function() Value IsNot Nothing)

        End Sub

#End Region

        Public Overrides Function ShowEditor(ByVal t As System.Type) As Object
            ' Editing goes through the SQL query editor, which receives the current query and the
            ' engine context.
            Return PanelEditorSydadexSQL.EditQuery(Value, EngineContext)
        End Function

        Public Overrides Function Commands() As IEnumerable(Of Comando)
            Return {EditCommand, ShowValuesCommand, ClearCommand}
        End Function

        Public Overrides Sub OnDoubleClick()
            EditValue()
        End Sub

        Protected Overrides Sub RaiseValueChanged()
            MyBase.RaiseValueChanged()
            ShowValuesCommand.RaiseCanExecuteChanged()
        End Sub

        ''' <summary>
        ''' Flattens the SQL onto one line and truncates only above 60 characters. An 80-character
        ''' query shows its first 50 characters, trimmed, followed by "...", while a 55-character
        ''' query is shown in full. A missing query yields Nothing.
        ''' </summary>
        Public Overrides Function DisplayText() As String
            Dim S = Value?.SQL.EnUnaLinea
            Return If(S IsNot Nothing AndAlso S.Length > 60, S.Left(50).Trim & "...", S)
        End Function

    End Class

End Namespace
