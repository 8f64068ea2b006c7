' Maps a value to Boolean. Strings are True when not empty. Numeric values are True when zero or
' more, so 0 gives True and -1 gives False. Any other value is True when not null. Only one-way
' binding is supported.
Imports System.Globalization
Imports System.Windows.Data

Namespace Converters
Public Class NullToBooleanConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        If TypeOf value Is String Then
            Return Not String.IsNullOrEmpty(CType(value, String))
        ElseIf IsNumeric(value) Then
            Return value >= 0
        End If
        Return value IsNot Nothing
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
End Namespace
