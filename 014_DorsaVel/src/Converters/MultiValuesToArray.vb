' Multi-binding converter that packs the bound values into a new array. It returns Nothing when
' the array is null or every value is null. When a target type is given, the array and that type
' are passed to TryCreateFrom, and its result is returned instead of the array.
Imports System.Globalization
Imports Sydadex.Sql.ExtensionesDeType
Imports System.Windows.Data
Namespace Converters
Public Class MultiValuesToArray
    Implements IMultiValueConverter

    Public Function Convert(value() As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
        If value Is Nothing OrElse value.All(Function(o) o Is Nothing) Then Return Nothing
        Return If(targetType Is Nothing, value.ToArray, ValmeZo.ExtensionesParaDorsaVel.TryCreateFrom(targetType, value.ToArray))
    End Function

    Public Function ConvertBack(value As Object, targetTypes() As Type, parameter As Object, culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
End Namespace
