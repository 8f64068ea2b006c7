Imports System.Windows.Controls
Imports System.Windows.Input

Namespace Controls
    ''' <summary>
    ''' List of values to pick from, with optional check boxes and filter bar; SelectedValues is
    ''' the list of the chosen values, kept in step with the selection both ways.
    ''' </summary>
    Public Class ControlListValores
        Inherits ListBox

        Public Shared ReadOnly SelectedValuesProperty As DependencyProperty = DependencyProperty.Register("SelectedValues", GetType(IList), GetType(ControlListValores),
            New FrameworkPropertyMetadata(Nothing, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, Sub(d, e) CType(d, ControlListValores).SeleccionarValores()))
        Public Shared ReadOnly BarraFiltroVisibilityProperty As DependencyProperty = DependencyProperty.Register("BarraFiltroVisibility", GetType(Visibility), GetType(ControlListValores), New PropertyMetadata(Visibility.Visible))
        Public Shared ReadOnly CheckBoxVisibilityProperty As DependencyProperty = DependencyProperty.Register("CheckBoxVisibility", GetType(Visibility), GetType(ControlListValores),
            New PropertyMetadata(Visibility.Collapsed, Sub(d, e) CType(d, ControlListValores).SelectionMode = If(CType(e.NewValue, Visibility) = Visibility.Visible, SelectionMode.Multiple, SelectionMode.Single)))

        Public Property SelectedValues As IList
            Get
                Return CType(GetValue(SelectedValuesProperty), IList)
            End Get
            Set(value As IList)
                SetValue(SelectedValuesProperty, value)
            End Set
        End Property

        Public Property BarraFiltroVisibility As Visibility
            Get
                Return CType(GetValue(BarraFiltroVisibilityProperty), Visibility)
            End Get
            Set(value As Visibility)
                SetValue(BarraFiltroVisibilityProperty, value)
            End Set
        End Property

        ''' <summary>Visible check boxes let several values be chosen.</summary>
        Public Property CheckBoxVisibility As Visibility
            Get
                Return CType(GetValue(CheckBoxVisibilityProperty), Visibility)
            End Get
            Set(value As Visibility)
                SetValue(CheckBoxVisibilityProperty, value)
            End Set
        End Property

        ''' <summary>The business item whose values are listed.</summary>
        Public Property Objeto As ValmeZo.ICommonBusinessItem

        Public ReadOnly Property ValoresSeleccionados As IEnumerable(Of Object)
            Get
                ' Always a new list. It is empty when SelectedValues is Nothing, so callers never
                ' get Nothing.
                Return If(SelectedValues, New List(Of Object)).Cast(Of Object).ToList
            End Get
        End Property

        Public Event ListaDobleClick As MouseButtonEventHandler

        ''' <summary>
        ''' True while one side is being copied into the other. It stops the selection and
        ''' SelectedValues from feeding each other in a loop.
        ''' </summary>
        Private Sincronizando As Boolean

        Private Sub SeleccionarValores()
            If Sincronizando Then Exit Sub
            Sincronizando = True
            ' UnselectAll raises a selection change, but OnSelectionChanged ignores it while the
            ' flag is set.
            UnselectAll()
            For Each v In If(SelectedValues, New List(Of Object))
                ' In Single mode each value replaces the last, so only the final one stays
                ' selected. For example, {a, b} leaves b selected.
                If SelectionMode = SelectionMode.Single Then SelectedItem = v Else SelectedItems.Add(v)
            Next
            Sincronizando = False
        End Sub

        Protected Overrides Sub OnSelectionChanged(e As SelectionChangedEventArgs)
            MyBase.OnSelectionChanged(e)
            If Sincronizando Then Exit Sub
            Sincronizando = True
            ' A new list is assigned on each change, instead of editing the old one, so the
            ' dependency property sees a new value and the bound source is updated.
            SelectedValues = SelectedItems.Cast(Of Object).ToList
            Sincronizando = False
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseButtonEventArgs)
            MyBase.OnMouseDoubleClick(e)
            ' Raised after the base handling, for every double click anywhere on the list.
            RaiseEvent ListaDobleClick(Me, e)
        End Sub

    End Class
End Namespace
