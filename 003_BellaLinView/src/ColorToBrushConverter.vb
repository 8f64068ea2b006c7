' Turns a WPF or System.Drawing color into a SolidColorBrush for bindings, and reads the color
' back out of a SolidColorBrush; any other value gives Nothing.
Option Strict On
Imports System.Drawing

Public Class ColorToBrushConverter
    Implements System.Windows.Data.IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        If TypeOf value Is Windows.Media.Color Then
            Return New Windows.Media.SolidColorBrush(CType(value, Windows.Media.Color))
        ElseIf TypeOf value Is System.Drawing.Color  Then
            Dim drawingColor As System.Drawing.Color = CType(value, Color)
            ' A System.Drawing.Color cannot be handed to a WPF brush directly, so its four channel
            ' bytes are copied into a Windows.Media.Color; e.g. opaque red (A=255, R=255, G=0,
            ' B=0) keeps the same ARGB.
            Return New Windows.Media.SolidColorBrush(System.Windows.Media.Color.FromArgb(drawingColor.A, drawingColor.R, drawingColor.G, drawingColor.B))
        Else
            Return Nothing
        End If
    End Function

    Public Function ConvertBack(value As Object, targetTypes As Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        If TypeOf value Is System.Windows.Media.SolidColorBrush Then
            ' Only solid brushes are handled; gradient or image brushes give Nothing, and the
            ' result is a WPF Color, not a System.Drawing one.
            Return CType(value, System.Windows.Media.SolidColorBrush).Color
        Else
            Return Nothing
        End If
    End Function
End Class
