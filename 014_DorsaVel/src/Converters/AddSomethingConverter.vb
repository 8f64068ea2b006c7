Imports System.Globalization
Imports System.Windows.Data

Namespace Converters
    ''' <summary>Adds the parameter to a number (e.g. a margin to a size).</summary>
    Public Class AddSomethingConverter
        Implements IValueConverter

        Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
            ' The value is read with the binding's culture, but the parameter is read with the
            ' invariant culture, so a XAML parameter such as "4.5" means the same everywhere. A
            ' value of 10 gives 14.5.
            Return System.Convert.ToDouble(value, culture) + System.Convert.ToDouble(parameter, CultureInfo.InvariantCulture)
        End Function

        Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
            ' ConvertBack subtracts the same parameter, so 14.5 returns to 10 and two-way bindings
            ' round-trip.
            Return System.Convert.ToDouble(value, culture) - System.Convert.ToDouble(parameter, CultureInfo.InvariantCulture)
        End Function
    End Class
End Namespace
