Imports System.Globalization
Imports System.Windows.Controls
Imports System.Windows.Data

Namespace Converters
''' <summary>
''' Reduces the bound value to a Boolean, then hands it to the framework's
''' BooleanToVisibilityConverter, so True gives Visible and False gives Collapsed.
''' </summary>
Public Class NullToVisibilityConverter
    Implements IValueConverter

    ''' <summary>
    ''' An empty or null string is Collapsed. Unlike NullToBooleanConverter, any non-null number is
    ''' Visible, negative ones included.
    ''' </summary>
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        ' Strings are checked first because an empty string is not Nothing: "" gives Collapsed,
        ' "a" gives Visible.
        If TypeOf value Is String Then
            Return (New BooleanToVisibilityConverter).Convert(Not String.IsNullOrEmpty(CType(value, String)), Nothing, Nothing, Nothing)
        Else
            ' Any other non-null value gives Visible, including 0, False and empty collections;
            ' only Nothing gives Collapsed.
            Return (New BooleanToVisibilityConverter).Convert(value IsNot Nothing, Nothing, Nothing, Nothing)
        End If
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        ' No inverse exists, so a binding that pushes a value back through this converter throws.
        Throw New NotImplementedException()
    End Function
End Class
End Namespace
