' Lets a list box switch between one and several selected items through a bindable Boolean whose
' change handler sets SelectionMode.
Imports System.Windows.Controls

Namespace Controls
    ''' <summary>List to pick one object, or several when IsMultiSelection, each shown with ImageSource.</summary>
    Public Class ControlSeleccionObjeto
        Inherits ListBox

        Public Shared ReadOnly ImageSourceProperty As DependencyProperty = DependencyProperty.Register("ImageSource", GetType(ImageSource), GetType(ControlSeleccionObjeto))
        ''' <summary>
        ''' Setting True gives Extended selection and False gives Single; the default False runs no
        ''' callback, so SelectionMode keeps ListBox's own default until a value is set.
        ''' </summary>
        Public Shared ReadOnly IsMultiSelectionProperty As DependencyProperty = DependencyProperty.Register("IsMultiSelection", GetType(Boolean), GetType(ControlSeleccionObjeto),
            New PropertyMetadata(False, Sub(d, e) CType(d, ControlSeleccionObjeto).SelectionMode = If(CBool(e.NewValue), SelectionMode.Extended, SelectionMode.Single)))

        Public Property ImageSource As ImageSource
            Get
                Return CType(GetValue(ImageSourceProperty), ImageSource)
            End Get
            Set(value As ImageSource)
                SetValue(ImageSourceProperty, value)
            End Set
        End Property

        Public Property IsMultiSelection As Boolean
            Get
                Return CBool(GetValue(IsMultiSelectionProperty))
            End Get
            Set(value As Boolean)
                ' Setting through SetValue, not SelectionMode directly, is what runs the callback
                ' that changes SelectionMode.
                SetValue(IsMultiSelectionProperty, value)
            End Set
        End Property

    End Class
End Namespace
