Imports System.Globalization
Imports System.Windows.Data

Namespace Converters
    ''' <summary>True when any of the values is the Boolean True.</summary>
    Public Class AnyTrueConverter
        Implements IMultiValueConverter

        Public Function Convert(value() As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
            ' Only real Boolean values count. Nothing, an unset binding value and the string
            ' "True" all count as false, and an empty array gives False.
            Return value.Any(Function(v) TypeOf v Is Boolean AndAlso CBool(v))
        End Function

        Public Function ConvertBack(value As Object, targetTypes() As Type, parameter As Object, culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
            ' Conversion back always throws, so bindings that use this converter must stay
            ' one-way.
            Throw New NotImplementedException()
        End Function
    End Class
End Namespace
