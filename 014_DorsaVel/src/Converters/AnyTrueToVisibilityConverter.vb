' Multi-binding converter that passes all its arguments to one shared AnyTrueConverter and maps
' the answer to Visible or Collapsed. ConvertBack is not supported, so it can only be used in
' one-way bindings.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data
Namespace Converters
Public Class AnyTrueToVisibilityConverter
    Implements IMultiValueConverter

    Private Shared ReadOnly AnyTrueConverter As New AnyTrueConverter()

    Public Function Convert(value() As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
        ' The Object result of the inner converter is converted to Boolean for this test, so it
        ' must be a Boolean or convertible to one.
        If AnyTrueConverter.Convert(value, targetType, parameter, culture) Then Return Visibility.Visible
        Return Visibility.Collapsed
    End Function

    Public Function ConvertBack(value As Object, targetTypes() As Type, parameter As Object, culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
End Namespace
