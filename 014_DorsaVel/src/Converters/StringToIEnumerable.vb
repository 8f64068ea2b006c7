' Converts between a list of strings and one separated string, using the parameter as the
' separator and a space when none is given. A null value gives an empty string in both directions.
Imports System.Globalization
Imports System.Windows.Data
Imports ValmeZo

Namespace Converters
Public Class StringToIEnumerable
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        If parameter Is Nothing Then
            parameter = " "
        End If
        If value Is Nothing Then Return String.Empty
        Return (TryCast(value, IEnumerable(Of String))).ListaACadena(CStr(parameter))
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        If parameter Is Nothing Then
            parameter = " "
        End If
        If value Is Nothing Then Return String.Empty
        ' All spaces are removed before splitting on the parameter's first character. For example,
        ' "a, b,c" with "," gives a, b and c. With the default space separator nothing is left to
        ' split, so "a b" gives the single item "ab".
        Return value.ToString.Replace(" ", String.Empty).Split(CChar(parameter)).ToList()
    End Function
End Class
End Namespace
