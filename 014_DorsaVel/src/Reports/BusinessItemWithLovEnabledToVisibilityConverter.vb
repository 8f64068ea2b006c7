Imports System.Windows.Data

Imports ValmeZo

Namespace Reports
''' <summary>
''' Si obtemos como parámetro un <see cref="ICommonBusinessItem"/>, devuelve 'Visibility.Visible' si tiene lista de valores; o 'Visibility.Collapsed' si no lo tiene.
''' </summary>
''' <remarks>Implementación primeramente creada para resolver combris.</remarks>
Public Class BusinessItemWithLovEnabledToVisibilityConverter
    Implements IValueConverter

    ''' <summary>
    ''' Anything that is not an ICommonBusinessItem, Nothing included, counts as having no list of
    ''' values. The standard converter then maps True to Visible and False to Collapsed, passing
    ''' parameter and culture through.
    ''' </summary>
    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements IValueConverter.Convert
        Dim bi = TryCast(value, ICommonBusinessItem)
        Dim hayLov As Boolean = bi IsNot Nothing AndAlso bi.HasListOfValues
        Return (
            New System.Windows.Controls.BooleanToVisibilityConverter()
            ).Convert(hayLov, targetType, parameter, culture)
    End Function

    Public Function ConvertBack(ByVal value As Object, _
                                ByVal targetTypes As Type, _
                                ByVal parameter As Object, _
                                ByVal culture As System.Globalization.CultureInfo) _
                                As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
End Namespace
