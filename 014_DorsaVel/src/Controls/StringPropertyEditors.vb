' Property editors for strings, URIs, value types, booleans, EngineAction values and CultureInfo,
' all built on PropertyEditor(Of T). The common-types base swaps the display view for an inline
' editor while in edit mode, loading that editor lazily from a XAML resource. It commits or
' reverts the editor's value on EndEditMode and opens PanelEditValue for a full editor. The other
' editors change behaviour through overrides: the boolean one toggles on double-click instead of
' editing inline, the EngineAction one creates a value from a type chosen in PanelNewJob, and the
' culture one offers fixed-culture commands instead of a dialog.
Imports System.Windows
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

Namespace Controls

#Region " General Type Editors "

#Region " Common Types "
''' <summary>
''' Shared base for simple types that supports inline editing and the Edit and Clear commands; its
''' subclasses here only forward their constructors.
''' </summary>
Public MustInherit Class CommonPropertyTypesEditor(Of T)
    Inherits PropertyEditor(Of T)

    Sub New(obj As Object)
        MyBase.New(obj)
    End Sub

    Sub New(obj As Object, node As InstanceNode)
        MyBase.New(obj, node)
    End Sub

    ''' <summary>
    ''' The three overloads mirror PropertyEditor(Of T) so each subclass can forward the same three
    ''' shapes.
    ''' </summary>
    Sub New(prop As Reflection.PropertyInfo,
            obj As Object, node As InstanceNode)
        MyBase.New(prop, obj, node)
    End Sub

    ''' <summary>
    ''' When changes are accepted, the inline editor's value is stored. Otherwise the cached editor
    ''' is reset to the stored value, so the next edit starts without stale input. Outside edit mode
    ''' only the base runs.
    ''' </summary>
    Friend Overrides Sub EndEditMode(acceptChanges As Boolean)
        If Me.IsInEditMode Then
            If acceptChanges Then
                SetValue(Me._EditView.Value)
            Else
                Me._EditView.Value = GetValue()
            End If
        End If
        ' The base call comes last, so the value is committed or reverted before the base ends
        ' edit mode.
        MyBase.EndEditMode(acceptChanges)
    End Sub

    ''' <summary>
    ''' Builds the inline editor once and caches it in _EditView, so the resource load and the
    ''' LostFocus subscription happen only on first use.
    ''' </summary>
    Private Function GetEditor() As ValueEditor
        If Me._EditView Is Nothing Then
            Dim rd As New ResourceDictionary With {
                    .Source = New Uri("pack://application:,,,/DorsaVel;component/Controls/PropertyEditors/CommonPropertyTypesViews.xaml", UriKind.Absolute)
                }
            Me._EditView = rd("propertyEditModeView")
            AddHandler Me._EditView.LostFocus, AddressOf OnEditorLostFocus
            ' Bindings in the template resolve against this editor instance.
            Me._EditView.DataContext = Me
            ' Builds the template now, before the view is first displayed.
            Me._EditView.ApplyTemplate()
        End If
        Return Me._EditView
    End Function

    ''' <summary>
    ''' In edit mode the cell shows the cached inline editor; otherwise it shows the base display
    ''' view.
    ''' </summary>
    Protected Overrides Function GetDisplayView() As FrameworkElement
        If Me.IsInEditMode Then
            Return GetEditor()
        Else
            Return MyBase.GetDisplayView()
        End If
    End Function

    Public Overrides Function AllowEditMode() As Object
        Return True
    End Function

    ''' <summary>
    ''' Opens PanelEditValue for type t with the current value; the name passed is Nothing when no
    ''' PropertyInfo was given.
    ''' </summary>
    Public Overrides Function ShowEditor(t As Type) As Object
        Return Paneles.PanelEditValue.Show(t,
                                           Me.Value,
                                           Me.Property?.Name)
    End Function

    Public Overrides Sub OnDoubleClick()
        EditValue()
    End Sub

    Public Overrides Function Commands() As IEnumerable(Of Comando)
        Return {EditCommand, ClearCommand}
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

    Sub New(prop As Reflection.PropertyInfo,
            obj As Object, node As InstanceNode)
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

    Sub New(prop As Reflection.PropertyInfo,
            obj As Object, node As InstanceNode)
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

    Sub New(prop As Reflection.PropertyInfo,
            obj As Object, node As InstanceNode)
        MyBase.New(prop, obj, node)
    End Sub
End Class

#End Region

#Region " Bool "

''' <summary>
''' Booleans skip the inline editor: AllowEditMode returns False and a double-click flips the value
''' directly, so True becomes False through SetValue.
''' </summary>
Public Class BooleanPropertyEditor
    Inherits CommonPropertyTypesEditor(Of Boolean)

    Sub New(obj As Object)
        MyBase.New(obj)
    End Sub

    Sub New(obj As Object, node As InstanceNode)
        MyBase.New(obj, node)
    End Sub

    Sub New(prop As Reflection.PropertyInfo,
            obj As Object, node As InstanceNode)
        MyBase.New(prop, obj, node)
    End Sub

    Public Overrides Function AllowEditMode() As Object
        Return False
    End Function

    Public Overrides Sub OnDoubleClick()
        SetValue(Not Me.Value)
    End Sub

    Public Overrides Function DisplayText() As String
        ' Shows the value in its SydadexSerialize form.
        Return Me.Value.SydadexSerialize
    End Function
End Class

#End Region

#End Region


#Region " Job "

Public Class EngineActionPropertyEditor
    Inherits PropertyEditor(Of EngineAction)

    ''' <summary>
    ''' Enabled only while no action is set; the RaiseValueChanged override re-evaluates this each
    ''' time the value changes.
    ''' </summary>
    Friend NewCommand As New Comando(Literals._New, AddressOf NewAction,
                                          Function() (Me.GetValue() Is Nothing))

    Sub New(obj As Object)
        MyBase.New(obj)
    End Sub

    Sub New(obj As Object, node As InstanceNode)
        MyBase.New(obj, node)
    End Sub

    Sub New(prop As Reflection.PropertyInfo,
            obj As Object,
            node As InstanceNode)
        MyBase.New(prop, obj, node)
    End Sub

    Public Overrides Function ShowEditor(t As Type) As Object
        Return Paneles.PanelEditValue.Show(t,
                                           Me.Value,
                                           Me.Property?.Name)
    End Function

    ''' <summary>
    ''' Asks PanelNewJob for a job type and builds an instance with InvokeConstructor; a Nothing
    ''' result leaves the value unchanged.
    ''' </summary>
    Private Sub NewAction()
        Dim t = Paneles.PanelNewJob.SelectJobType
        If t IsNot Nothing Then
            SetValue(t.InvokeConstructor)
        End If

    End Sub

    Public Overrides Function Commands() As IEnumerable(Of Comando)
        Return {NewCommand, ClearCommand}
    End Function

    ''' <summary>
    ''' The base notification runs first, then NewCommand re-checks whether a value is set, so its
    ''' enabled state follows the new value.
    ''' </summary>
    Protected Overrides Sub RaiseValueChanged()
        MyBase.RaiseValueChanged()

        NewCommand.RaiseCanExecuteChanged()
    End Sub

    ''' <summary>
    ''' Empty override, so a double-click does nothing for this editor and values come only through
    ''' the commands or the dialog.
    ''' </summary>
    Public Overrides Sub OnDoubleClick()
    End Sub

    ''' <summary>
    ''' Shows the name of the action's type through SDLOrName rather than the object itself, and
    ''' Nothing when unset.
    ''' </summary>
    Public Overrides Function DisplayText() As String
        Dim v = Me.GetValue
        If v Is Nothing Then Return Nothing
        Return v.GetType.SDLOrName
    End Function

End Class

#End Region

#Region " Globalization Types "

Public Class CultureInfoPropertyEditor
    Inherits PropertyEditor(Of Globalization.CultureInfo)

    Sub New(obj As Object)
        MyBase.New(obj)

    End Sub

    Sub New(obj As Object, node As InstanceNode)
        MyBase.New(obj, node)

    End Sub

    Sub New(prop As Reflection.PropertyInfo,
            obj As Object, node As InstanceNode)
        MyBase.New(prop, obj, node)
    End Sub

    ''' <summary>
    ''' Returning Nothing means there is no dialog, so the culture changes only through the commands
    ''' below.
    ''' </summary>
    Public Overrides Function ShowEditor(t As Type) As Object
        Return Nothing
    End Function

    ''' <summary>
    ''' The label is formatted once, at construction, from Literals.SetParameter and the invariant
    ''' culture's DisplayName.
    ''' </summary>
    Friend SetInvariantCommand As New Comando(
        String.Format(
            Literals.SetParameter,
            System.Globalization.CultureInfo.InvariantCulture.DisplayName),
            Sub() SetValue(System.Globalization.CultureInfo.InvariantCulture))

    ''' <summary>
    ''' The label uses the UI culture that was current at construction, while the lambda reads
    ''' CurrentUICulture when it runs, so the two can differ if the UI culture changes in between.
    ''' </summary>
    Friend SetUICommand As New Comando(
        String.Format(
            Literals.SetParameter,
            System.Globalization.CultureInfo.CurrentUICulture.DisplayName),
            Sub() SetValue(System.Globalization.CultureInfo.CurrentUICulture))


    Public Overrides Function Commands() As IEnumerable(Of Comando)
        Return {
                 SetInvariantCommand,
                 SetUICommand,
                 ClearCommand
               }
    End Function

    ''' <summary>
    ''' Gives the culture's DisplayName, or Nothing when no culture is set.
    ''' </summary>
    Public Overrides Function DisplayText() As String
        Return Value?.DisplayName
    End Function
End Class

#End Region

End Namespace
