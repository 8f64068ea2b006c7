' Serves as the base for popups that pick a value for a business item. CreateObjectPopUp picks a
' calendar for DateTime items and a value list otherwise. It applies the application theme, binds
' ValorSeleccionado two-way to a named property and sets the item and parent element. Subclasses
' report selection changes and double clicks through the Raise methods, which fire the Friend
' events.
Imports System.Windows
Imports System.Windows.Data
Imports DorsaVel.Controls
Imports ValmeZo
Imports DevExpress.Xpf.Core

Namespace Reports
Public MustInherit Class PopUpSeleccionValor
    Inherits PopupDesvinculado
    ''' <summary>
    ''' Registered as two-way by default, so bindings declared without a mode still write selections
    ''' back.
    ''' </summary>
    Public Shared ReadOnly ValorSeleccionadoProperty As DependencyProperty = DependencyProperty.Register("ValorSeleccionado", GetType(Object), GetType(PopUpSeleccionValor), New FrameworkPropertyMetadata(Nothing, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault))
    Public Shared ReadOnly ObjetoProperty As DependencyProperty = DependencyProperty.Register("Objeto", GetType(ICommonBusinessItem), GetType(PopUpSeleccionValor))
    Public Property ValorSeleccionado As [Object]
        Get
            Return Me.GetValue(ValorSeleccionadoProperty)
        End Get
        Set
            Me.SetValue(ValorSeleccionadoProperty, Value)
        End Set
    End Property

    Public Property Objeto As ICommonBusinessItem
        Get
            Return Me.GetValue(ObjetoProperty)
        End Get
        Set
            Me.SetValue(ObjetoProperty, Value)
        End Set
    End Property

    Friend Event SeleccionadoCambiado As EventHandler
    Friend Event DobleClick As EventHandler
    Protected Friend Sub RaiseSeleccionadoCambiado()
        RaiseEvent SeleccionadoCambiado(Me, EventArgs.Empty)
    End Sub

    Protected Friend Sub RaiseDobleClick()
        RaiseEvent DobleClick(Me, EventArgs.Empty)
    End Sub

    Public Shared Function CreateObjectPopUp(obj As ICommonBusinessItem, parentElement As FrameworkElement, valuePropertyName As String) As Object
        Dim popUp As PopUpSeleccionValor
        ' The test is on the exact type, so only items whose data type is DateTime get the
        ' calendar.
        If obj.GetDataType() = GetType(DateTime) Then
            popUp = New PopupCalendario
        Else
            popUp = New PopupListaValores
        End If
        ThemeManager.SetThemeName(popUp, ApplicationThemeHelper.ApplicationThemeName)
        ' The path resolves against DataContext, which is set to the parent's data context below.
        ' Each change is written to that property immediately because of the PropertyChanged
        ' trigger.
        popUp.SetBinding(PopUpSeleccionValor.ValorSeleccionadoProperty, New Binding(valuePropertyName) With {
                                             .Mode = BindingMode.TwoWay,
                                             .UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged
                                         })
        popUp.Objeto = obj
        popUp.ParentElement = parentElement
        popUp.DataContext = parentElement.DataContext
        Return popUp
    End Function

End Class
End Namespace
