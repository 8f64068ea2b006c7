' Turns any enumerable into one string. Null items are dropped, the rest become strings, and
' joining is handed to StringToIEnumerable.Convert with the same separator parameter, which
' defaults to a space. A non-enumerable value gives an empty string.
Imports System.Globalization
Imports System.Windows.Data

Namespace Converters
Public Class IEnumerableToString
    Implements IValueConverter

    Private Shared ReadOnly StringIenumerableConverter As New StringToIEnumerable

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        If TypeOf value Is IEnumerable Then
            ' The query yields IEnumerable(Of String), which is exactly the type
            ' StringToIEnumerable casts to. A String value is itself IEnumerable, so it is
            ' processed character by character.
            Dim l = (From item In CType(value, IEnumerable)
                     Where item IsNot Nothing Select text = item.ToString)
            Return StringIenumerableConverter.Convert(l, targetType, parameter, culture)
        End If
        Return String.Empty
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
End Namespace
