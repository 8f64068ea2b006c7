' Multi-binding converter that collapses the target when any bound value is a Boolean False.
' Values that are not Boolean, including null or unset ones, are ignored, so with no Boolean False
' present the target stays visible. Only one-way binding is supported.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data

Namespace Converters
Public Class AllTrueToVisibilityConverter
    Implements IMultiValueConverter

    Public Function Convert(value() As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
        If value.Any(Function(v) TypeOf v Is Boolean AndAlso Not CBool(v)) Then Return Visibility.Collapsed
        Return Visibility.Visible
    End Function

    Public Function ConvertBack(value As Object, targetTypes() As Type, parameter As Object, culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
End Namespace
