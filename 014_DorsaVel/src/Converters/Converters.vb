Imports System.Globalization

Namespace Converters

    ''' <summary>Visible when the value's text is the parameter (a view's name, for example).</summary>
    Public Class ObjectToVisibilityConverter
        Implements IValueConverter

        Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
            ' Both sides are compared as text with case-sensitive ordinal equality. An enum value
            ' Grid with the parameter "Grid" gives Visible, and "grid" gives Collapsed. When both
            ' are Nothing they are equal, which gives Visible.
            Return If(String.Equals(value?.ToString, parameter?.ToString), Visibility.Visible, Visibility.Collapsed)
        End Function

        Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
            ' These bindings must be one-way, because conversion back throws.
            Throw New NotSupportedException
        End Function
    End Class

    ''' <summary>Visible when the value is of the type given as parameter.</summary>
    Public Class TypeToVisibilityConverter
        Implements IValueConverter

        Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
            ' A parameter that is not a Type makes the condition Nothing, which counts as false. A
            ' null value never matches, and subclasses of the given type do match.
            Return If(TryCast(parameter, Type)?.IsInstanceOfType(value), Visibility.Visible, Visibility.Collapsed)
        End Function

        Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
            Throw New NotSupportedException
        End Function
    End Class

    ''' <summary>Enabled unless the view mode is read-only.</summary>
    Public Class ViewModeEnabledConverter
        Implements IValueConverter

        Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
            ' The result is a Boolean, not a Visibility. Nothing counts as enabled, and the match
            ' ignores case, so "readonly" also disables.
            Return value Is Nothing OrElse Not value.ToString.Equals("ReadOnly", StringComparison.OrdinalIgnoreCase)
        End Function

        Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
            Throw New NotSupportedException
        End Function
    End Class

End Namespace
