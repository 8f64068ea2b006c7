Imports System.Windows.Controls

Namespace Controls
    ''' <summary>A note: an image beside its text (the content).</summary>
    Public Class AnotacionConImagen
        Inherits ContentControl

        ''' <summary>
        ''' Registered without metadata, so the default is Nothing and a change runs no code in this
        ''' class.
        ''' </summary>
        Public Shared ReadOnly ImageProperty As DependencyProperty = DependencyProperty.Register("Image", GetType(ImageSource), GetType(AnotacionConImagen))

        Public Property Image As ImageSource
            Get
                Return CType(GetValue(ImageProperty), ImageSource)
            End Get
            Set(value As ImageSource)
                SetValue(ImageProperty, value)
            End Set
        End Property

    End Class
End Namespace
