' Property-grid editors for common value types. CommonPropertyTypesEditor(Of T) adds an inline
' editor loaded from a XAML resource, a dialog editor and Edit/Clear commands. The String, Uri and
' ValueType editors only fix T and forward their constructors, while the Boolean editor turns
' inline editing off and toggles on double-click. The EngineAction, CultureInfo and
' ISydadexConsulta editors derive from PropertyEditor(Of T) directly and build their own commands
' in every constructor. Two of them override RaiseValueChanged so that a command's enabled state
' follows the current value.
Imports ValmeZo
Imports Sydadex.Sql
Imports System.Windows
Imports ValmeZo.Language

Namespace Controls

''' <summary>
''' Inline editing cycle: GetDisplayView returns the cached editor while IsInEditMode is true, and
''' EndEditMode either commits the editor's Value or reloads the editor from the property.
''' </summary>
Public MustInherit Class CommonPropertyTypesEditor(Of T)
    Inherits PropertyEditor(Of T)

#Region "Constructors"
    Public Sub New(obj As Object)
        MyBase.New(obj)
    End Sub
    Public Sub New(obj As Object, node As InstanceNode)
        MyBase.New(obj, node)
    End Sub
    Public Sub New(prop As Reflection.PropertyInfo, obj As Object, node As InstanceNode)
        MyBase.New(prop, obj, node)
    End Sub
#End Region

    ''' <summary>
    ''' Accepting writes the editor's Value through SetValue. Rejecting copies GetValue back into
    ''' the editor, so the reused view shows the stored value the next time edit mode opens.
    ''' MyBase.EndEditMode runs in every case, even when not in edit mode.
    ''' </summary>
    Friend Overrides Sub EndEditMode(acceptChanges As Boolean)
        If IsInEditMode Then
            If acceptChanges Then
                SetValue(_EditView.Value)
            Else
                _EditView.Value = GetValue()
            End If
        End If
        MyBase.EndEditMode(acceptChanges)
    End Sub

    Private Function GetEditor() As ValueEditor
        ' The editor is built once per instance; later calls return the same view.
        If _EditView Is Nothing Then
            ' Loads CommonPropertyTypesViews.xaml from the DorsaVel assembly through a WPF pack
            ' URI, then takes the element keyed propertyEditModeView.
            Dim resources As New ResourceDictionary With {
                 .Source = New Uri(
                    "pack://application:,,,/DorsaVel;component/Controls/PropertyEditors/CommonPropertyTypesViews.xaml",
                    UriKind.Absolute)}
            _EditView = resources("propertyEditModeView")
            ' The view's DataContext is this editor, so its bindings resolve against it, and
            ' losing focus is routed to OnEditorLostFocus.
            AddHandler _EditView.LostFocus, AddressOf OnEditorLostFocus
            _EditView.DataContext = Me
            ' ApplyTemplate builds the templated visual tree now, before the view is first
            ' returned.
            _EditView.ApplyTemplate()
        End If
        Return _EditView
    End Function

#Region "View"
    Protected Overrides Function GetDisplayView() As FrameworkElement
        If IsInEditMode Then
            Return GetEditor()
        Else
            Return MyBase.GetDisplayView()
        End If
    End Function
#End Region

    Public Overrides Function AllowEditMode() As Object
        Return True
    End Function

    Public Overrides Function ShowEditor(t As Type) As Object
        ' Opens the value dialog with the declared type, the current value and the property name,
        ' which is Nothing when no PropertyInfo is set.
        Return Paneles.PanelEditValue.Show(t, Value, [Property]?.Name)
    End Function

    Public Overrides Sub OnDoubleClick()
        EditValue()
    End Sub

    Public Overrides Function Commands() As IEnumerable(Of Comando)
        Return {EditCommand, ClearCommand}
    End Function
End Class

#Region "String"
''' <summary>
''' Editor for String properties; all behavior comes from the base class.
''' </summary>
Public Class StringPropertyEditor
    Inherits CommonPropertyTypesEditor(Of String)

#Region "Constructors"
    Public Sub New(obj As Object)
        MyBase.New(obj)
    End Sub
    Public Sub New(obj As Object, node As InstanceNode)
        MyBase.New(obj, node)
    End Sub
    Public Sub New(prop As Reflection.PropertyInfo, obj As Object, node As InstanceNode)
        MyBase.New(prop, obj, node)
    End Sub
#End Region

End Class
#End Region
#Region "Uri"
Public Class UriPropertyEditor
    Inherits CommonPropertyTypesEditor(Of Uri)

#Region "Constructors"
    Public Sub New(obj As Object)
        MyBase.New(obj)
    End Sub
    Public Sub New(obj As Object, node As InstanceNode)
        MyBase.New(obj, node)
    End Sub
    Public Sub New(prop As Reflection.PropertyInfo, obj As Object, node As InstanceNode)
        MyBase.New(prop, obj, node)
    End Sub
#End Region

End Class
#End Region
#Region "ValueType"
''' <summary>
''' Editor for properties typed as ValueType, so the value arrives boxed; all behavior comes from
''' the base class.
''' </summary>
Public Class ValueTypePropertyEditor
    Inherits CommonPropertyTypesEditor(Of ValueType)

#Region "Constructors"
    Public Sub New(obj As Object)
        MyBase.New(obj)
    End Sub
    Public Sub New(obj As Object, node As InstanceNode)
        MyBase.New(obj, node)
    End Sub
    Public Sub New(prop As Reflection.PropertyInfo, obj As Object, node As InstanceNode)
        MyBase.New(prop, obj, node)
    End Sub
#End Region

End Class
#End Region
#Region "Boolean"
Public Class BooleanPropertyEditor
    Inherits CommonPropertyTypesEditor(Of Boolean)

#Region "Constructors"
    Public Sub New(obj As Object)
        MyBase.New(obj)
    End Sub
    Public Sub New(obj As Object, node As InstanceNode)
        MyBase.New(obj, node)
    End Sub
    Public Sub New(prop As Reflection.PropertyInfo, obj As Object, node As InstanceNode)
        MyBase.New(prop, obj, node)
    End Sub
#End Region

    ''' <summary>
    ''' Returning False turns off the inline editor, so a Boolean is changed by the double-click
    ''' toggle rather than through an editor view.
    ''' </summary>
    Public Overrides Function AllowEditMode() As Object
        Return False
    End Function

    Public Overrides Sub OnDoubleClick()
        ' Example: a stored True is written back as False through SetValue.
        SetValue(Not Me.Value)
    End Sub

    ''' <summary>
    ''' Shows the value in its SydadexSerialize form.
    ''' </summary>
    Public Overrides Function DisplayText() As String
        Return Me.Value.SydadexSerialize
    End Function
End Class
#End Region

#Region "EngineAction"
''' <summary>
''' Derives from PropertyEditor directly, so there is no inline editor or EditCommand here. A value
''' is created with NewCommand or removed with ClearCommand.
''' </summary>
Public Class EngineActionPropertyEditor
    Inherits PropertyEditor(Of EngineAction)

#Region "Constructors"
    Public Sub New(obj As Object)
        MyBase.New(obj)
        ' NewCommand can execute only while the property holds Nothing; each constructor builds it
        ' the same way.
        Me.NewCommand = New Comando(Literals._New, Sub() NewAction(), Function() GetValue() Is Nothing)
    End Sub
    Public Sub New(obj As Object, node As InstanceNode)
        MyBase.New(obj, node)
        Me.NewCommand = New Comando(Literals._New, Sub() NewAction(), Function() GetValue() Is Nothing)
    End Sub
    Public Sub New(prop As Reflection.PropertyInfo, obj As Object, node As InstanceNode)
        MyBase.New(prop, obj, node)
        Me.NewCommand = New Comando(Literals._New, Sub() NewAction(), Function() GetValue() Is Nothing)
    End Sub
#End Region

    Public Overrides Function ShowEditor(t As Type) As Object
        Return Paneles.PanelEditValue.Show(t, Value, [Property]?.Name)
    End Function

    Private Sub NewAction()
        ' A Nothing result leaves the value unchanged; otherwise a new instance made by
        ' InvokeConstructor is stored.
        Dim t = Paneles.PanelNewJob.SelectJobType()
        If t IsNot Nothing Then SetValue(t.InvokeConstructor)
    End Sub

    Public Overrides Function Commands() As IEnumerable(Of Comando)
        Return {NewCommand, ClearCommand}
    End Function

    ''' <summary>
    ''' Re-evaluates NewCommand after every change: setting an action disables it and clearing
    ''' enables it again.
    ''' </summary>
    Protected Overrides Sub RaiseValueChanged()
        MyBase.RaiseValueChanged()
        NewCommand.RaiseCanExecuteChanged()
    End Sub

    ''' <summary>
    ''' Double-click has no effect for this editor.
    ''' </summary>
    Public Overrides Sub OnDoubleClick()
    End Sub

    Public Overrides Function DisplayText() As String
        Dim action As Object = GetValue()
        ' Shows the action's runtime type through SDLOrName, or Nothing when unset.
        If action Is Nothing Then Return Nothing
        Return action.GetType().SDLOrName
    End Function
End Class
#End Region

#Region "CultureInfo"
Public Class CultureInfoPropertyEditor
    Inherits PropertyEditor(Of Globalization.CultureInfo)

#Region "Constructors"
    Public Sub New(obj As Object)
        MyBase.New(obj)
        ' Labels are formatted once, at construction, with each culture's DisplayName. The
        ' CurrentUICulture action reads the culture again when run, so the label can differ if the
        ' UI culture changes later. No can-execute predicate is passed.
        Me.SetInvariantCommand = New Comando(String.Format(Literals.SetParameter,
                                                           Globalization.CultureInfo.InvariantCulture.DisplayName),
                                             Sub() Me.SetValue(Globalization.CultureInfo.InvariantCulture),
                                             Nothing)

        Me.SetUICommand = New Comando(String.Format(Literals.SetParameter,
                                                           Globalization.CultureInfo.CurrentUICulture.DisplayName),
                                             Sub() Me.SetValue(Globalization.CultureInfo.CurrentUICulture),
                                             Nothing)
    End Sub
    Public Sub New(obj As Object, node As InstanceNode)
        MyBase.New(obj, node)
        Me.SetInvariantCommand = New Comando(String.Format(Literals.SetParameter,
                                                           Globalization.CultureInfo.InvariantCulture.DisplayName),
                                             Sub() Me.SetValue(Globalization.CultureInfo.InvariantCulture),
                                             Nothing)

        Me.SetUICommand = New Comando(String.Format(Literals.SetParameter,
                                                           Globalization.CultureInfo.CurrentUICulture.DisplayName),
                                             Sub() Me.SetValue(Globalization.CultureInfo.CurrentUICulture),
                                             Nothing)
    End Sub
    Public Sub New(prop As Reflection.PropertyInfo, obj As Object, node As InstanceNode)
        MyBase.New(prop, obj, node)
        Me.SetInvariantCommand = New Comando(String.Format(Literals.SetParameter,
                                                           Globalization.CultureInfo.InvariantCulture.DisplayName),
                                             Sub() Me.SetValue(Globalization.CultureInfo.InvariantCulture),
                                             Nothing)

        Me.SetUICommand = New Comando(String.Format(Literals.SetParameter,
                                                           Globalization.CultureInfo.CurrentUICulture.DisplayName),
                                             Sub() Me.SetValue(Globalization.CultureInfo.CurrentUICulture),
                                             Nothing)
    End Sub
#End Region

    Public Overrides Function ShowEditor(t As Type) As Object
        ' No dialog editor; values are set through the culture commands or cleared.
        Return Nothing
    End Function

    Public Overrides Function Commands() As IEnumerable(Of Comando)
        Return {SetInvariantCommand, SetUICommand, ClearCommand}
    End Function

    Public Overrides Function DisplayText() As String
        Return Me.Value?.DisplayName
    End Function

End Class
#End Region

#Region "ISydadexConsulta"
Public Class ISydadexConsultaPropertyEditor
    Inherits PropertyEditor(Of ISydadexConsulta)

#Region "Constructors"
    Public Sub New(obj As Object)
        MyBase.New(obj)
        ' Passes the node's connection and the query's SydadexSql to PanelValores; the command is
        ' enabled only while a query is set.
        Me.ShowValuesCommand = New Comando(Literals.ShowValues,
                                           Sub() Paneles.PanelValores.Mostrar(Me.Node.EngineContext.Connection, Me.Value?.SydadexSql),
                                           Function() Me.Value IsNot Nothing)
    End Sub

    Public Sub New(obj As Object, node As InstanceNode)
        MyBase.New(obj, node)
        Me.ShowValuesCommand = New Comando(Literals.ShowValues,
                                           Sub() Paneles.PanelValores.Mostrar(Me.Node.EngineContext.Connection, Me.Value?.SydadexSql),
                                           Function() Me.Value IsNot Nothing)
    End Sub

    Public Sub New(prop As Reflection.PropertyInfo, obj As Object, node As InstanceNode)
        MyBase.New(prop, obj, node)
        Me.ShowValuesCommand = New Comando(Literals.ShowValues,
                                           Sub() Paneles.PanelValores.Mostrar(Me.Node.EngineContext.Connection, Me.Value?.SydadexSql),
                                           Function() Me.Value IsNot Nothing)
    End Sub
#End Region

    Public Overrides Function ShowEditor(t As Type) As Object
        ' Opens the SQL editor panel on the current query, with EngineContext supplied.
        Return Paneles.PanelEditorSydadexSQL.EditQuery(Me.Value, EngineContext)
    End Function

    Public Overrides Function Commands() As IEnumerable(Of Comando)
        Return {EditCommand, ShowValuesCommand, ClearCommand}
    End Function

    Public Overrides Sub OnDoubleClick()
        EditValue()
    End Sub

#Region "ShowValues"
    ''' <summary>
    ''' Refreshes ShowValuesCommand so its enabled state tracks whether a query is now set.
    ''' </summary>
    Protected Overrides Sub RaiseValueChanged()
        MyBase.RaiseValueChanged()
        ShowValuesCommand.RaiseCanExecuteChanged()
    End Sub
#End Region

    Public Overrides Function DisplayText() As String
        Dim query As String = Me.Value?.SQL.EnUnaLinea
        ' A 70-character line exceeds 60, so Left(50) is trimmed and "..." appended. A
        ' 60-character query is shown whole, and a missing query gives Nothing.
        Return If(query IsNot Nothing AndAlso query.Length > 60, query.Left(50).Trim & "...", query)
    End Function

End Class
#End Region

End Namespace
