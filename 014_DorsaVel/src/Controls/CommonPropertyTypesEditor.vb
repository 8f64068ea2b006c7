' Property editors for common value types. CommonPropertyTypesEditor shows an inline ValueEditor,
' loaded from a XAML resource dictionary, while in edit mode; on leaving edit mode it either
' commits the editor's value or restores it. The typed subclasses for String, Uri and ValueType
' only forward constructors. The Boolean subclass drops inline editing and toggles on
' double-click. The editors for EngineAction, CultureInfo and ISydadexConsulta supply their own
' command lists. Where a command's availability depends on the current value, RaiseValueChanged is
' overridden to refresh that command after each change.
Imports ValmeZo
Imports ValmeZo.Language
Imports ValmeZo.Literals
Imports Sydadex.Sql
Imports Sydadex.Sql.Literals
Imports DorsaVel.Paneles
Imports DevExpress.Xpf.Core
Imports DevExpress.Xpf.Grid

Namespace Controls

    Public MustInherit Class CommonPropertyTypesEditor(Of T)
        Inherits PropertyEditor(Of T)

        Sub New(obj As Object)
            MyBase.New(obj)
        End Sub

        Sub New(obj As Object, node As InstanceNode)
            MyBase.New(obj, node)
        End Sub

        Sub New(prop As System.Reflection.PropertyInfo, obj As Object, node As InstanceNode)
            MyBase.New(prop, obj, node)
        End Sub

        ''' <summary>
        ''' Accepting writes the inline editor's value to the property; cancelling reloads the
        ''' stored value into the editor, so the next edit starts from the property's real value.
        ''' Both happen before the base call.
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

        ''' <summary>
        ''' Builds the inline editor once and caches it in _EditView. Later calls reuse it, so the
        ''' LostFocus handler is attached only once.
        ''' </summary>
        Private Function GetEditor() As ValueEditor

            If _EditView Is Nothing Then
                Dim resources = New ResourceDictionary With {.Source = New Uri("pack://application:,,,/DorsaVel;component/Controls/PropertyEditors/CommonPropertyTypesViews.xaml", UriKind.Absolute)}

                ' The resource must exist under this key and be a ValueEditor, or the cast throws.
                _EditView = CType(resources("propertyEditModeView"), ValueEditor)

                AddHandler _EditView.LostFocus, AddressOf OnEditorLostFocus

                ' Binding the editor to this instance lets its template bind to this editor's
                ' members. ApplyTemplate builds the visual parts before the editor is first shown.
                _EditView.DataContext = Me
                _EditView.ApplyTemplate()

            End If

            Return _EditView

        End Function

        ''' <summary>
        ''' In edit mode the cached inline editor replaces the base display view; otherwise the base
        ''' view is used.
        ''' </summary>
        Protected Overrides Function GetDisplayView() As FrameworkElement
            If Me.IsInEditMode Then
                Return GetEditor()
            Else
                Return MyBase.GetDisplayView
            End If
        End Function


        Public Overrides Function AllowEditMode() As Object
            Return True
        End Function

        ''' <summary>
        ''' Opens the value panel with the requested type, the current value and the property name.
        ''' The name is Nothing when no Property is set.
        ''' </summary>
        Public Overrides Function ShowEditor(t As Type) As Object
            Return PanelEditValue.Show(t, Me.Value, Me.Property?.Name)
        End Function

        Public Overrides Sub OnDoubleClick()
            EditValue()
        End Sub

        Public Overrides Function Commands() As IEnumerable(Of Comando)

            Return {
                EditCommand,
                ClearCommand
            }
        End Function
    End Class

    Public Class StringPropertyEditor
        Inherits CommonPropertyTypesEditor(Of String)

        Sub New(obj As Object)
            MyBase.New(obj)
        End Sub

        Sub New(obj As Object, node As InstanceNode)
            MyBase.New(obj, node)
        End Sub

        Sub New(prop As System.Reflection.PropertyInfo, obj As Object, node As InstanceNode)
            MyBase.New(prop, obj, node)
        End Sub

    End Class

    Public Class UriPropertyEditor
        Inherits CommonPropertyTypesEditor(Of Uri)

        Sub New(obj As Object)
            MyBase.New(obj)
        End Sub

        Sub New(obj As Object, node As InstanceNode)
            MyBase.New(obj, node)
        End Sub

        Sub New(prop As System.Reflection.PropertyInfo, obj As Object, node As InstanceNode)
            MyBase.New(prop, obj, node)
        End Sub

    End Class

    Public Class ValueTypePropertyEditor
        Inherits CommonPropertyTypesEditor(Of ValueType)

        Sub New(obj As Object)
            MyBase.New(obj)
        End Sub

        Sub New(obj As Object, node As InstanceNode)
            MyBase.New(obj, node)
        End Sub

        Sub New(prop As System.Reflection.PropertyInfo, obj As Object, node As InstanceNode)
            MyBase.New(prop, obj, node)
        End Sub

    End Class

    ''' <summary>
    ''' Booleans never use the inline editor, because AllowEditMode returns False. A double-click
    ''' flips the value instead; for example, True becomes False.
    ''' </summary>
    Public Class BooleanPropertyEditor
        Inherits CommonPropertyTypesEditor(Of Boolean)

        Sub New(obj As Object)
            MyBase.New(obj)
        End Sub

        Sub New(obj As Object, node As InstanceNode)
            MyBase.New(obj, node)
        End Sub


        Sub New(prop As System.Reflection.PropertyInfo, obj As Object, node As InstanceNode)
            MyBase.New(prop, obj, node)
        End Sub

        Public Overrides Function AllowEditMode() As Object
            Return False
        End Function

        Public Overrides Sub OnDoubleClick()
            SetValue(Not Value)
        End Sub

        ''' <summary>
        ''' The text comes from SydadexSerialize rather than the inline editor.
        ''' </summary>
        Public Overrides Function DisplayText() As String
            Return Value.SydadexSerialize

        End Function

    End Class

    ''' <summary>
    ''' NewCommand is only enabled while the value is Nothing, so a new action can't overwrite an
    ''' existing one; ClearCommand must be used first.
    ''' </summary>
    Public Class EngineActionPropertyEditor
        Inherits PropertyEditor(Of EngineAction)
        Friend NewCommand As Comando

        Sub New(obj As Object)
            MyBase.New(obj)

            ' Each constructor builds the same command, so all three entry points behave alike.
            NewCommand = New Comando(Literals._New, AddressOf NewAction, Function() GetValue() Is Nothing)

        End Sub

        Sub New(obj As Object, node As InstanceNode)
            MyBase.New(obj, node)

            NewCommand = New Comando(Literals._New, AddressOf NewAction, Function() GetValue() Is Nothing)

        End Sub

        Sub New(prop As System.Reflection.PropertyInfo, obj As Object, node As InstanceNode)
            MyBase.New(prop, obj, node)

            NewCommand = New Comando(Literals._New, AddressOf NewAction, Function() GetValue() Is Nothing)

        End Sub

        Public Overrides Function ShowEditor(t As Type) As Object

            Return PanelEditValue.Show(t, Me.Value, Me.Property?.Name)

        End Function

        ''' <summary>
        ''' If the type picker returns Nothing, the user cancelled and the value stays unchanged.
        ''' Otherwise an instance of the chosen type is built and assigned.
        ''' </summary>
        Private Sub NewAction()

            Dim t As Type = PanelNewJob.SelectJobType()

            If t IsNot Nothing Then
                Me.SetValue(t.InvokeConstructor)
            End If

        End Sub

        Public Overrides Function Commands() As IEnumerable(Of Comando)

            Return {
                NewCommand,
                ClearCommand
            }
        End Function

        ''' <summary>
        ''' Re-evaluates NewCommand after every change, so it disables once a value is set and
        ''' enables again after a clear.
        ''' </summary>
        Protected Overrides Sub RaiseValueChanged()

            MyBase.RaiseValueChanged()

            NewCommand.RaiseCanExecuteChanged()

        End Sub

        ''' <summary>
        ''' Overridden with an empty body, so a double-click does nothing for this type.
        ''' </summary>
        Public Overrides Sub OnDoubleClick()

        End Sub

        ''' <summary>
        ''' Shows the value's type through SDLOrName, not its content; with no value it returns
        ''' Nothing.
        ''' </summary>
        Public Overrides Function DisplayText() As String
            Dim valor As Object = Me.GetValue

            If valor Is Nothing Then Return Nothing

            Return valor.GetType.SDLOrName

        End Function

    End Class

    ''' <summary>
    ''' The commands offer two fixed cultures, the invariant culture and the current UI culture,
    ''' plus a clear command; no editor panel is opened.
    ''' </summary>
    Public Class CultureInfoPropertyEditor
        Inherits PropertyEditor(Of Globalization.CultureInfo)
        Friend SetInvariantCommand, SetUICommand As Comando

        Sub New(obj As Object)
            MyBase.New(obj)

            ' Each label is formatted from the culture's DisplayName when the editor is
            ' constructed. Passing Nothing as the third argument leaves the command without a
            ' can-execute condition.
            SetInvariantCommand = New Comando(String.Format(Literals.SetParameter, Globalization.CultureInfo.InvariantCulture.DisplayName), Sub() SetValue(Globalization.CultureInfo.InvariantCulture), Nothing)
            SetUICommand = New Comando(String.Format(Literals.SetParameter, Globalization.CultureInfo.CurrentUICulture.DisplayName), Sub() SetValue(Globalization.CultureInfo.CurrentUICulture), Nothing)

        End Sub
        Sub New(obj As Object, node As InstanceNode)
            MyBase.New(obj, node)

            SetInvariantCommand = New Comando(String.Format(Literals.SetParameter, Globalization.CultureInfo.InvariantCulture.DisplayName), Sub() SetValue(Globalization.CultureInfo.InvariantCulture), Nothing)
            SetUICommand = New Comando(String.Format(Literals.SetParameter, Globalization.CultureInfo.CurrentUICulture.DisplayName), Sub() SetValue(Globalization.CultureInfo.CurrentUICulture), Nothing)

        End Sub


        Sub New(prop As System.Reflection.PropertyInfo, obj As Object, node As InstanceNode)
            MyBase.New(prop, obj, node)

            SetInvariantCommand = New Comando(String.Format(Literals.SetParameter, Globalization.CultureInfo.InvariantCulture.DisplayName), Sub() SetValue(Globalization.CultureInfo.InvariantCulture), Nothing)
            SetUICommand = New Comando(String.Format(Literals.SetParameter, Globalization.CultureInfo.CurrentUICulture.DisplayName), Sub() SetValue(Globalization.CultureInfo.CurrentUICulture), Nothing)

        End Sub

        ''' <summary>
        ''' Returning Nothing means no editing panel exists for cultures; values are changed only
        ''' through the commands.
        ''' </summary>
        Public Overrides Function ShowEditor(t As Type) As Object
            Return Nothing

        End Function

        Public Overrides Function Commands() As IEnumerable(Of Comando)

            Return {
                SetInvariantCommand,
                SetUICommand,
                ClearCommand
            }

        End Function

        Public Overrides Function DisplayText() As String
            Return Value?.DisplayName
        End Function

    End Class

    Public Class ISydadexConsultaPropertyEditor
        Inherits PropertyEditor(Of ISydadexConsulta)
        Friend ShowValuesCommand As Comando

        Sub New(obj As Object)
            MyBase.New(obj)

            ' The lambda reads Node.EngineContext.Connection and the value's SydadexSql when it
            ' runs, not at construction. The command is enabled only while a query is set.
            ShowValuesCommand = New Comando(Literals.ShowValues, Sub() Paneles.PanelValores.Mostrar(Me.Node.EngineContext.Connection, Me.Value?.SydadexSql), Function() Me.Value IsNot Nothing)

        End Sub

        Sub New(obj As Object, node As InstanceNode)
            MyBase.New(obj, node)

            ShowValuesCommand = New Comando(Literals.ShowValues, Sub() Paneles.PanelValores.Mostrar(Me.Node.EngineContext.Connection, Me.Value?.SydadexSql), Function() Me.Value IsNot Nothing)

        End Sub

        Sub New(prop As Reflection.PropertyInfo, obj As Object, node As InstanceNode)
            MyBase.New(prop, obj, node)

            ShowValuesCommand = New Comando(Literals.ShowValues, Sub() Paneles.PanelValores.Mostrar(Me.Node.EngineContext.Connection, Me.Value?.SydadexSql), Function() Me.Value IsNot Nothing)

        End Sub

        ''' <summary>
        ''' The requested type is ignored; the query editor receives the current query and the
        ''' engine context.
        ''' </summary>
        Public Overrides Function ShowEditor(t As Type) As Object

            Return PanelEditorSydadexSQL.EditQuery(Me.Value, EngineContext)

        End Function

        Public Overrides Function Commands() As IEnumerable(Of Comando)

            Return {
                EditCommand,
                ShowValuesCommand,
                ClearCommand
            }
        End Function

        Public Overrides Sub OnDoubleClick()
            EditValue()

        End Sub

        ''' <summary>
        ''' Refreshes ShowValuesCommand so it enables once a query is set and disables after a
        ''' clear.
        ''' </summary>
        Protected Overrides Sub RaiseValueChanged()
            MyBase.RaiseValueChanged()

            ShowValuesCommand.RaiseCanExecuteChanged()

        End Sub

        ''' <summary>
        ''' Flattens the SQL to one line. Texts longer than 60 characters are cut to their first 50,
        ''' trimmed, with "..." appended: an 80-character query shows at most 53 characters, while a
        ''' 55-character one shows whole. With no value it returns Nothing.
        ''' </summary>
        Public Overrides Function DisplayText() As String
            Dim texto As String = Value?.SQL.EnUnaLinea

            If texto IsNot Nothing AndAlso texto.Length > 60 Then
                Return texto.Left(50).Trim & "..."
            Else
                Return texto
            End If
        End Function

    End Class

End Namespace
