''' <summary>
''' Converts between the app's Models.ChartPalette values and DevExpress PredefinedPalette objects
''' for WPF bindings. Convert passes a ChartPalette to ChartFactory.PaletaColoresDevExpress, and
''' ConvertBack passes a PredefinedPalette to ExtensionesDePredefinedPalette.ChartPalete; any other
''' input gives Nothing. The two shared Convert overloads let code outside bindings reuse this logic
''' through one lazily created shared instance. They pass Nothing for target type, parameter and
''' culture, which neither instance method reads.
''' </summary>
Public Class ChartPaletteConverter
    Implements System.Windows.Data.IValueConverter

    Private Shared _singleton As ChartPaletteConverter
    Private Shared ReadOnly Property Singleton As ChartPaletteConverter
        Get
            If _singleton Is Nothing Then
                _singleton = New ChartPaletteConverter
            End If
            Return _singleton
        End Get
    End Property

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        If TypeOf (value) Is Models.ChartPalette Then
            Return ChartFactory.PaletaColoresDevExpress(value)
        Else
            Return Nothing
        End If
    End Function

    Public Function ConvertBack(value As Object, targetTypes As Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        If TypeOf (value) Is DevExpress.Xpf.Charts.PredefinedPalette Then
            Return ExtensionesDePredefinedPalette.ChartPalete(value)
        Else
            Return Nothing
        End If
    End Function

    Public Shared Function Convert(palete As DevExpress.Xpf.Charts.PredefinedPalette)
        Return Singleton.ConvertBack(palete, Nothing, Nothing, Nothing)
    End Function

    Public Shared Function Convert(palete As Models.ChartPalette)
        Return Singleton.Convert(palete, Nothing, Nothing, Nothing)
    End Function
End Class
